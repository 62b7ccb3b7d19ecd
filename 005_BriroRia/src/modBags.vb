' Draws the pattern pieces for two bags into the active CAD drawing, each piece on its own
' numbered layer and color, from straight lines and three-point arcs scaled by udtAccess.Width and
' udtAccess.Height. Each routine follows the same order: select a layer and color, draw that
' piece's outline, marks, grainline and label, then add seams to every layer when
' udtSetting.SeamAll is above zero, then offset layers with SeparatePieces. Layer 100 is never
' offset, so it stays at the origin and the other layers are placed relative to it. The
' module-level points are scratch values that each step overwrites, so a point keeps its value
' only until the next assignment.
#Region " Option Statements "

Option Strict Off
Option Explicit On

#End Region

Module modBags

#Region " Global Variables "

''' <summary>
''' Scratch endpoints and arc through-points that every drawing step reassigns before use.
''' </summary>
Dim dpP0 As modStructures.Point2d, dpP1 As modStructures.Point2d, dpP2 As modStructures.Point2d
''' <summary>
''' Targets for Locate and LocateMidArc; P0 and P1 are also read after the call, as facing corners
''' or label heights.
''' </summary>
Dim P0 As modStructures.Point2d, P1 As modStructures.Point2d, P2 As modStructures.Point2d, P3 As modStructures.Point2d, P4 As modStructures.Point2d, P10 As modStructures.Point2d
Dim LegLength As Double

''' <summary>
''' Holds whether gActiveCAD.Last returned a handle, so the XData call runs only on success.
''' </summary>
Dim bReturnVal As Boolean

#End Region

#Region " Bags "

Friend Sub TieredScallopsPurse()
    gActiveCAD.SetLayer(-1, 100)
    gActiveCAD.SetColor(-1, colUFront)
    ' The top corners sit 1.5 in from each side, so each side slopes outward from the top corner
    ' down to the bottom corner at X = 0 or Width.
    dpP0.X = 1 + (1 / 2)
    dpP0.Y = udtAccess.Height
    dpP1.X = 0
    dpP1.Y = 0
    AddLineBP(dpP0, dpP1)
    ' Locate is given the side's bottom and top ends and a third of the height; the point it
    ' returns in P10 gets a notch mark.
    Locate(dpP1, dpP0, udtAccess.Height / 3, P10)
    SmallRectangleMarking(P10)
    dpP0.X = udtAccess.Width - (1 + (1 / 2))
    dpP0.Y = udtAccess.Height
    dpP1.X = 1 + (1 / 2)
    dpP1.Y = udtAccess.Height
    AddLineBP(dpP0, dpP1)
    SmallCircleMarking(dpP0)
    SmallCircleMarking(dpP1)
    dpP0.X = udtAccess.Width : dpP0.Y = 0 : dpP1.X = udtAccess.Width - (1 + (1 / 2)) : dpP1.Y = udtAccess.Height
    AddLineBP(dpP0, dpP1)
    Locate(dpP0, dpP1, udtAccess.Height / 3, P10)
    SmallRectangleMarking(P10)

    ' The bottom edge is three arcs, each sagging 1 below Y = 0; with Width 12 they span 0 to 4,
    ' 12 to 8 and 4 to 8, with their middle points at X = 2, 10 and 6.
    dpP0.X = 0 : dpP0.Y = 0 : dpP1.X = (udtAccess.Width / 3) / 2 : dpP1.Y = -1 : dpP2.X = udtAccess.Width / 3 : dpP2.Y = 0
    AddArcBP(dpP0, dpP1, dpP2)
    dpP0.X = udtAccess.Width : dpP0.Y = 0 : dpP1.X = udtAccess.Width - ((udtAccess.Width / 3) / 2) : dpP1.Y = -1 : dpP2.X = udtAccess.Width - (udtAccess.Width / 3) : dpP2.Y = 0
    AddArcBP(dpP0, dpP1, dpP2)
    dpP0.X = (udtAccess.Width / 3) : dpP0.Y = 0 : dpP1.X = udtAccess.Width / 2 : dpP1.Y = -1 : dpP2.X = udtAccess.Width - (udtAccess.Width / 3) : dpP2.Y = 0
    AddArcBP(dpP0, dpP1, dpP2)

    dpP0.X = (udtAccess.Width / 3) : dpP0.Y = udtAccess.Height - 1 : dpP1.X = (udtAccess.Width / 3) : dpP1.Y = 1
    DrawGrainline(dpP0, dpP1)
    dpP0.X = udtAccess.Width / 2 : dpP0.Y = udtAccess.Height / 2
    gsPieceName = "Tiered Scallops Bag - Lower Section"
    ' gsPieceName must be set before the text call, which is given only the position and the
    ' layer.
    DrawStyleText(dpP0, 100)

    ' Bottom.
    gActiveCAD.SetLayer(-1, 102)
    gActiveCAD.SetColor(-1, colUSFront)
    ' The middle tier repeats the lower outline but starts its sides and scallops at Height / 3;
    ' with Height 9 the scallops lie on Y = 3 and dip to Y = 2.
    dpP0.X = 1 + (1 / 2)
    dpP0.Y = udtAccess.Height
    dpP1.X = 0
    dpP1.Y = udtAccess.Height / 3
    AddLineBP(dpP0, dpP1)
    dpP0.X = udtAccess.Width - (1 + (1 / 2))
    dpP0.Y = udtAccess.Height
    dpP1.X = 1 + (1 / 2)
    dpP1.Y = udtAccess.Height
    AddLineBP(dpP0, dpP1)
    SmallCircleMarking(dpP0)
    SmallCircleMarking(dpP1)
    dpP0.X = udtAccess.Width
    dpP0.Y = udtAccess.Height / 3
    dpP1.X = udtAccess.Width - (1 + (1 / 2))
    dpP1.Y = udtAccess.Height
    AddLineBP(dpP0, dpP1)

    dpP0.X = 0 : dpP0.Y = udtAccess.Height / 3 : dpP1.X = (udtAccess.Width / 3) / 2 : dpP1.Y = (udtAccess.Height / 3) - 1
    dpP2.X = udtAccess.Width / 3 : dpP2.Y = udtAccess.Height / 3
    AddArcBP(dpP0, dpP1, dpP2)
    dpP0.X = udtAccess.Width : dpP0.Y = udtAccess.Height / 3
    dpP1.X = udtAccess.Width - ((udtAccess.Width / 3) / 2) : dpP1.Y = (udtAccess.Height / 3) - 1
    dpP2.X = udtAccess.Width - (udtAccess.Width / 3) : dpP2.Y = udtAccess.Height / 3
    AddArcBP(dpP0, dpP1, dpP2)
    dpP0.X = (udtAccess.Width / 3) : dpP0.Y = udtAccess.Height / 3 : dpP1.X = udtAccess.Width / 2 : dpP1.Y = (udtAccess.Height / 3) - 1
    dpP2.X = udtAccess.Width - (udtAccess.Width / 3) : dpP2.Y = udtAccess.Height / 3
    AddArcBP(dpP0, dpP1, dpP2)

    dpP0.X = (udtAccess.Width / 3) : dpP0.Y = udtAccess.Height - 1
    dpP1.X = (udtAccess.Width / 3) : dpP1.Y = (udtAccess.Height / 3) + 1
    DrawGrainline(dpP0, dpP1)
    dpP0.X = udtAccess.Width / 2 : dpP0.Y = udtAccess.Height / 2
    gsPieceName = "Tiered Scallops Bag - Middle Section"
    DrawText(dpP0, 102)

    ' Top.
    gActiveCAD.SetLayer(-1, 101)
    gActiveCAD.SetColor(-1, colUCFront)
    ' The upper tier sits at 0.67 of the height, inset 0.5 from each edge; with Height 9 its
    ' scallops run along Y = 6.03.
    dpP0.X = 1 + (1 / 2)
    dpP0.Y = udtAccess.Height
    dpP1.X = (1 / 2)
    dpP1.Y = udtAccess.Height * 0.67
    AddLineBP(dpP0, dpP1)
    dpP0.X = udtAccess.Width - (1 + (1 / 2))
    dpP0.Y = udtAccess.Height
    dpP1.X = 1 + (1 / 2)
    dpP1.Y = udtAccess.Height
    AddLineBP(dpP0, dpP1)
    SmallCircleMarking(dpP0)
    SmallCircleMarking(dpP1)
    dpP0.X = udtAccess.Width - (1 / 2)
    dpP0.Y = udtAccess.Height * 0.67
    dpP1.X = udtAccess.Width - (1 + (1 / 2))
    dpP1.Y = udtAccess.Height
    AddLineBP(dpP0, dpP1)

    dpP0.X = (1 / 2) : dpP0.Y = udtAccess.Height * 0.67 : dpP1.X = (udtAccess.Width / 3) / 2 : dpP1.Y = (udtAccess.Height * 0.67) - 1
    dpP2.X = udtAccess.Width / 3 : dpP2.Y = udtAccess.Height * 0.67
    AddArcBP(dpP0, dpP1, dpP2)
    dpP0.X = udtAccess.Width - (1 / 2) : dpP0.Y = udtAccess.Height * 0.67
    dpP1.X = udtAccess.Width - ((udtAccess.Width / 3) / 2) : dpP1.Y = (udtAccess.Height * 0.67) - 1
    dpP2.X = udtAccess.Width - (udtAccess.Width / 3) : dpP2.Y = udtAccess.Height * 0.67
    AddArcBP(dpP0, dpP1, dpP2)
    dpP0.X = (udtAccess.Width / 3) : dpP0.Y = udtAccess.Height * 0.67 : dpP1.X = udtAccess.Width / 2 : dpP1.Y = (udtAccess.Height * 0.67) - 1
    dpP2.X = udtAccess.Width - (udtAccess.Width / 3) : dpP2.Y = udtAccess.Height * 0.67
    AddArcBP(dpP0, dpP1, dpP2)

    dpP0.X = (udtAccess.Width / 3) : dpP0.Y = udtAccess.Height - (1 / 4)
    dpP1.X = (udtAccess.Width / 3) : dpP1.Y = (udtAccess.Height * 0.67) + (1 / 4)
    DrawGrainline(dpP0, dpP1)
    ' The label goes 2 above the scallop line, because this tier's centre at Height / 2 would fall
    ' below its outline.
    dpP0.X = udtAccess.Width / 2 : dpP0.Y = (udtAccess.Height * 0.67) + 2
    gsPieceName = "Tiered Scallops Bag - Upper Section"
    DrawText(dpP0, 101)

    ' Linings
    gActiveCAD.SetLayer(-1, 104)
    gActiveCAD.SetColor(-1, colUBack)
    dpP0.X = 1 + (1 / 2)
    dpP0.Y = udtAccess.Height
    dpP1.X = 0
    dpP1.Y = 0
    AddLineBP(dpP0, dpP1)
    dpP0.X = udtAccess.Width - (1 + (1 / 2))
    dpP0.Y = udtAccess.Height
    dpP1.X = 1 + (1 / 2)
    dpP1.Y = udtAccess.Height
    AddLineBP(dpP0, dpP1)
    SmallCircleMarking(dpP0)
    SmallCircleMarking(dpP1)
    dpP0.X = udtAccess.Width : dpP0.Y = 0 : dpP1.X = udtAccess.Width - (1 + (1 / 2)) : dpP1.Y = udtAccess.Height
    AddLineBP(dpP0, dpP1)
    ' The lining keeps the tier's slanted sides but closes the bottom with one straight line
    ' instead of scallops.
    dpP0.X = 0 : dpP0.Y = 0 : dpP1.X = udtAccess.Width : dpP1.Y = 0
    AddLineBP(dpP0, dpP1)

    dpP0.X = (udtAccess.Width / 3) : dpP0.Y = udtAccess.Height - 1
    dpP1.X = (udtAccess.Width / 3) : dpP1.Y = 1
    DrawGrainline(dpP0, dpP1)
    dpP0.X = udtAccess.Width / 2 : dpP0.Y = udtAccess.Height / 2
    gsPieceName = "Tiered Scallops Bag - Lining"
    DrawText(dpP0, 104)

    gActiveCAD.SetLayer(-1, 105)
    gActiveCAD.SetColor(-1, colUSBack)
    dpP0.X = 0
    dpP0.Y = 0
    dpP1.X = 1 + (1 / 2)
    dpP1.Y = udtAccess.Height
    ' Each facing corner is located along a slanted side, a third of the height from its bottom
    ' end; joining P0 and P1 gives the facing's straight top edge.
    Locate(dpP0, dpP1, udtAccess.Height / 3, P0)
    AddLineBP(dpP0, P0)
    dpP0.X = udtAccess.Width
    dpP0.Y = 0
    dpP1.X = udtAccess.Width - (1 + (1 / 2))
    dpP1.Y = udtAccess.Height
    Locate(dpP0, dpP1, udtAccess.Height / 3, P1)
    AddLineBP(dpP0, P1)
    AddLineBP(P0, P1)
    SmallRectangleMarking(P0)
    SmallRectangleMarking(P1)

    dpP0.X = 0 : dpP0.Y = 0 : dpP1.X = (udtAccess.Width / 3) / 2 : dpP1.Y = -1 : dpP2.X = udtAccess.Width / 3 : dpP2.Y = 0
    AddArcBP(dpP0, dpP1, dpP2)
    dpP0.X = udtAccess.Width : dpP0.Y = 0 : dpP1.X = udtAccess.Width - ((udtAccess.Width / 3) / 2) : dpP1.Y = -1 : dpP2.X = udtAccess.Width - (udtAccess.Width / 3) : dpP2.Y = 0
    AddArcBP(dpP0, dpP1, dpP2)
    dpP0.X = (udtAccess.Width / 3) : dpP0.Y = 0 : dpP1.X = udtAccess.Width / 2 : dpP1.Y = -1 : dpP2.X = udtAccess.Width - (udtAccess.Width / 3) : dpP2.Y = 0
    AddArcBP(dpP0, dpP1, dpP2)

    dpP0.X = (udtAccess.Width / 3) : dpP0.Y = (udtAccess.Height / 3) - (1 / 4)
    dpP1.X = (udtAccess.Width / 3) : dpP1.Y = (1 / 4)
    DrawGrainline(dpP0, dpP1)
    ' The label is placed 2 below the facing's top edge, using P0's height.
    dpP0.X = udtAccess.Width / 2 : dpP0.Y = P0.Y - 2
    gsPieceName = "Tiered Scallops Bag - Lower Section Facing"
    DrawText(dpP0, 105)

    ' Coin Purse.
    gActiveCAD.SetLayer(-1, 107)
    gActiveCAD.SetColor(-1, colUCBack)
    ' The coin purse has fixed dimensions: 7 by 4, with its right arc bulging out to X = 8. The
    ' top arc sags to 3.75, and the bottom arc rises to 0.25.
    dpP0.X = 0 : dpP0.Y = 4 : dpP1.X = 0 : dpP1.Y = 0
    AddLineBP(dpP0, dpP1)
    dpP0.X = 0 : dpP0.Y = 4
    dpP1.X = 3.5 : dpP1.Y = (3 + (3 / 4))
    dpP2.X = 7 : dpP2.Y = 4
    AddArcBP(dpP0, dpP1, dpP2)
    ' The mid-points of the top and bottom arcs are kept in P0 and P1 and passed to DrawMarkings
    ' together.
    LocateMidArc(dpP0, dpP1, dpP2, P0)
    dpP0.X = 7 : dpP0.Y = 4
    dpP1.X = 8 : dpP1.Y = 2
    dpP2.X = 7 : dpP2.Y = 0
    AddArcBP(dpP0, dpP1, dpP2)
    dpP0.X = 0 : dpP0.Y = 0
    dpP1.X = 3.5 : dpP1.Y = (0 + (1 / 4))
    dpP2.X = 7 : dpP2.Y = 0
    AddArcBP(dpP0, dpP1, dpP2)
    LocateMidArc(dpP0, dpP1, dpP2, P1)
    DrawMarkings(P0, P1)
    dpP0.X = 1 : dpP0.Y = 2 : dpP1.X = 7 : dpP1.Y = 2
    DrawGrainline(dpP0, dpP1)
    dpP0.X = 4 : dpP0.Y = 2
    gsPieceName = "Coin Purse"
    DrawText(dpP0, 107)

    ' Each layer is tested against the same setting, so with SeamAll at zero no seams are added to
    ' any piece.
    If udtSetting.SeamAll > 0 Then AddSeams(100, colUFront, True)
    If udtSetting.SeamAll > 0 Then AddSeams(102, colUSFront, True)
    If udtSetting.SeamAll > 0 Then AddSeams(101, colUCFront, True)
    If udtSetting.SeamAll > 0 Then AddSeams(104, colUBack, True)
    If udtSetting.SeamAll > 0 Then AddSeams(105, colUSBack, True)
    If udtSetting.SeamAll > 0 Then AddSeams(107, colUCBack, True)

    ' The strap's length and width are placed in globals before GeneralFacing is called, and the
    ' piece name is set before the call.
    gdFacingLength = 20
    gdFacingWidth = 2
    gsPieceName = "Strap"
    GeneralFacing(True, False)

    ' With Width 12 and Height 9, the offsets below place layer 104 at (15, 0), layer 105 at (15,
    ' 13.5), layer 102 at (0, 12), and layers 101 and 107 at (0, 21) and (15, 21); layer 129 goes
    ' to X = -5.
    dpP0.X = -5 : dpP0.Y = 0 : SeparatePieces(129, dpP0)
    dpP0.X = udtAccess.Width + 3 : dpP0.Y = udtAccess.Height * 1.5 : SeparatePieces(105, dpP0)
    dpP0.X = udtAccess.Width + 3 : dpP0.Y = 0 : SeparatePieces(104, dpP0)
    dpP0.X = 0 : dpP0.Y = (udtAccess.Height * 2) + 3 : SeparatePieces(101, dpP0)
    dpP0.X = 0 : dpP0.Y = (udtAccess.Height) + 3 : SeparatePieces(102, dpP0)
    dpP0.X = udtAccess.Width + 3 : dpP0.Y = (udtAccess.Height * 2) + 3 : SeparatePieces(107, dpP0)
End Sub

Friend Sub MuffReticule()
    ' Outer Fabric.
    gActiveCAD.SetLayer(-1, 100)
    gActiveCAD.SetColor(-1, colUFront)
    dpP0.X = 1 + (1 / 2)
    dpP0.Y = udtAccess.Height
    dpP1.X = 0
    dpP1.Y = 0
    AddLineBP(dpP0, dpP1)
    ' The two circle marks sit 1/8 of the height from each end of the side, because Locate is
    ' called once from each end.
    Locate(dpP0, dpP1, udtAccess.Height * 0.125, P2)
    Locate(dpP1, dpP0, udtAccess.Height * 0.125, P3)
    SmallCircleMarking(P2)
    SmallCircleMarking(P3)

    dpP0.X = udtAccess.Width - (1 + (1 / 2))
    dpP0.Y = udtAccess.Height
    dpP1.X = 1 + (1 / 2)
    dpP1.Y = udtAccess.Height
    AddLineBP(dpP0, dpP1)
    RectangleMarking(dpP0)
    RectangleMarking(dpP1)
    dpP0.X = udtAccess.Width : dpP0.Y = 0 : dpP1.X = udtAccess.Width - (1 + (1 / 2)) : dpP1.Y = udtAccess.Height
    AddLineBP(dpP0, dpP1)
    Locate(dpP0, dpP1, udtAccess.Height * 0.125, P2)
    Locate(dpP1, dpP0, udtAccess.Height * 0.125, P3)
    SmallCircleMarking(P2)
    SmallCircleMarking(P3)

    ' Foldline.
    dpP0.X = 0 : dpP0.Y = 0 : dpP1.X = udtAccess.Width / 2 : dpP1.Y = -2 : dpP2.X = udtAccess.Width : dpP2.Y = 0
    AddArcBP(dpP0, dpP1, dpP2)
    dpP0.X = udtAccess.Width / 3 : dpP0.Y = udtAccess.Height - 1 : dpP1.X = udtAccess.Width / 3 : dpP1.Y = -1
    DrawGrainline(dpP0, dpP1)
    dpP0.X = udtAccess.Width / 2 : dpP0.Y = udtAccess.Height / 2
    gsPieceName = "Muff Reticule"
    DrawStyleText(dpP0, 100)

    ' Bottom.
    gActiveCAD.SetLayer(-1, 102)
    gActiveCAD.SetColor(-1, colUSFront)
    dpP0.X = 1.5
    dpP0.Y = udtAccess.Height
    dpP1.X = 0 : dpP1.Y = 0
    ' The bottom piece covers only the top 33% of each side, located from the top corner downward;
    ' its lower corners P0 and P1 are joined by an arc sagging 2 below P0.
    Locate(dpP0, dpP1, udtAccess.Height * 0.33, P0)
    AddLineBP(dpP0, P0)
    dpP0.X = udtAccess.Width - (1 + (1 / 2))
    dpP0.Y = udtAccess.Height
    dpP1.X = 1 + (1 / 2)
    dpP1.Y = udtAccess.Height
    AddLineBP(dpP0, dpP1)
    RectangleMarking(dpP0)
    RectangleMarking(dpP1)
    dpP0.X = udtAccess.Width : dpP0.Y = 0 : dpP1.X = udtAccess.Width - (1 + (1 / 2)) : dpP1.Y = udtAccess.Height
    ' Here Locate starts from the top corner in dpP1, so P1 is measured from the top, matching P0
    ' on the left side.
    Locate(dpP1, dpP0, udtAccess.Height * 0.33, P1)
    AddLineBP(P1, dpP1)
    dpP1.X = udtAccess.Width / 2 : dpP1.Y = P0.Y - 2
    AddArcBP(P0, dpP1, P1)
    dpP0.X = udtAccess.Width / 3 : dpP0.Y = udtAccess.Height - (1 / 2) : dpP1.X = udtAccess.Width / 3 : dpP1.Y = P0.Y - 1
    DrawGrainline(dpP0, dpP1)
    dpP0.X = udtAccess.Width / 2 : dpP0.Y = udtAccess.Height - 2
    gsPieceName = "Muff Reticule" : DrawText(dpP0, 102)

    ' Pockets.
    gActiveCAD.SetLayer(-1, 101)
    gActiveCAD.SetColor(-1, colUCFront)
    dpP0.X = 1 + (1 / 2)
    dpP0.Y = udtAccess.Height
    dpP1.X = 0 : dpP1.Y = 0
    ' P2 is a quarter of the height down from the top of the left side and becomes the pocket's
    ' top-left corner.
    Locate(dpP0, dpP1, udtAccess.Height * 0.25, P2)

    ' This P3 is 1/8 of the height up from the bottom and is used only for the circle mark; P3 is
    ' reassigned further down.
    Locate(dpP1, dpP0, udtAccess.Height * 0.125, P3)
    SmallCircleMarking(P3)

    AddLineBP(P2, dpP1)
    ' Last fetches the entity just drawn, the left pocket side, so SetDoNotCopyXData applies only
    ' to that line.
    bReturnVal = gActiveCAD.Last(glEHandle0)
    If bReturnVal = True Then
        SetDoNotCopyXData(glEHandle0)
    End If
    dpP0.X = udtAccess.Width
    dpP0.Y = 0
    dpP1.X = udtAccess.Width - (1 + (1 / 2))
    dpP1.Y = udtAccess.Height
    Locate(dpP0, dpP1, udtAccess.Height * 0.125, P4)

    ' P3 now becomes the top-right corner, a quarter of the height below the top, so P2 to P3
    ' forms the pocket's straight top edge.
    Locate(dpP1, dpP0, udtAccess.Height * 0.25, P3)
    SmallCircleMarking(P4)
    AddLineBP(dpP0, P3)
    AddLineBP(P2, P3)
    dpP0.X = 0 : dpP0.Y = 0 : dpP1.X = udtAccess.Width / 2 : dpP1.Y = -2 : dpP2.X = udtAccess.Width : dpP2.Y = 0
    AddArcBP(dpP0, dpP1, dpP2)
    ' The grainline starts 1 below the pocket's top edge, not below the full height, so it stays
    ' inside the shorter piece.
    dpP0.X = udtAccess.Width / 3 : dpP0.Y = P2.Y - 1 : dpP1.X = udtAccess.Width / 3 : dpP1.Y = -1
    DrawGrainline(dpP0, dpP1)
    dpP0.X = udtAccess.Width / 2 : dpP0.Y = udtAccess.Height / 2
    gsPieceName = "Muff Reticule - Pocket" : DrawText(dpP0, 101)

    If udtSetting.SeamAll > 0 Then AddSeams(100, colUFront, True)
    If udtSetting.SeamAll > 0 Then AddSeams(101, colUCFront, True)
    If udtSetting.SeamAll > 0 Then AddSeams(102, colUSFront, True)

    ' The bottom piece is moved above the outer piece, and the pocket to its right; the outer
    ' layer 100 stays at the origin.
    dpP0.X = 0 : dpP0.Y = udtAccess.Height + 3 : SeparatePieces(102, dpP0)
    dpP0.X = udtAccess.Width + 3 : dpP0.Y = 0 : SeparatePieces(101, dpP0)
End Sub

#End Region

End Module
