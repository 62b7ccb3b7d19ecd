' Draws the back neckline outline for each back style by working out a handful of points from the
' centre-back neck point and the current settings, then emitting straight lines and three-point
' arcs onto the layer and colour the caller passes in. Each sub sets that layer and colour first,
' fills CbNeckPt through GetCbNeckPoint (every sub except DrawWideVeeBackStyle), derives a
' centre-back lower point and the style's corners from udtSetting, udtStyle and udtMeas, and then
' draws. All points live in module-level fields that each sub overwrites, so a sub sees earlier
' values only in a field it does not refresh itself. Most subs also publish the lower centre-back
' point to gdpCbWaistPt, and those that draw the neck curve as an arc store its length in
' gdBNeckLength.
Option Strict Off
Option Explicit On

Imports CADEngineCAMEO

Module modNecklineBackStyles
	
	''' <summary>
	''' Scratch points shared by every sub, mostly used as the middle point handed to AddArcBP or as
	''' a temporary corner. Each sub reassigns them before use, and a value left over from one call
	''' means nothing to the next.
	''' </summary>
	Dim dpP0 As Point2d
	Dim dpP1 As Point2d
	Dim dpP2 As Point2d
	
	''' <summary>
	''' Named corner points of the current style, overwritten by each sub. DrawBackScallopedNeckline
	''' declares its own P3 and P4, so that sub leaves the module P3 untouched.
	''' </summary>
	Dim P0 As Point2d
    Dim P1 As Point2d
    Dim P2 As Point2d
    Dim P3 As Point2d

    ''' <summary>
    ''' Upper and lower centre points of the cut-out. DrawBackOvalNeckline declares a local
    ''' CenterTop, so the module field keeps whatever an earlier sub left in it.
    ''' </summary>
    Dim CenterTop As Point2d
    Dim CenterBottom As Point2d

	Dim FExtension As Double
	Dim BExtension As Double

	''' <summary>
	''' Scratch length that the scallop, petal and open-scallop subs divide into equal pieces, such
	''' as thirds of a line.
	''' </summary>
	Dim LegLength As Double
	
	''' <summary>
	''' CbNeckPt is refilled by GetCbNeckPoint in every sub but DrawWideVeeBackStyle. Changes made
	''' after that call stay in the field once the sub returns: DrawBackKnottedNeckline moves its X
	''' 1 to the left and DrawBackOvalNeckline resets its Y.
	''' </summary>
	Dim CbNeckPt As Point2d
	Dim CbWaistPt As Point2d
	
	'To draw back bell neckline; Pass thru Bneck point and
	'Layer # and layer color
	Friend Sub DrawBackBellNeckline(ByVal BNeckPt As Point2d, ByVal iLayerNum As Integer, ByVal LayerColor As System.Drawing.Color)
		
        modLIBGlobals.gActiveCAD.SetLayer(-1, iLayerNum)
        modLIBGlobals.gActiveCAD.SetColor(-1, LayerColor)

		' CbNeckPt has to be filled before any of the offsets below are taken from it.
		GetCbNeckPoint(CbNeckPt)
		GetExtensions(FExtension, BExtension)

        ' P0 is the top of the bell, where two arcs meet. It is placed from the global gdpBNeckPt
        ' rather than from the BNeckPt argument. With CbNeckPt.Y = 16 and BNeckHeight = 0, P0.Y =
        ' 18.
        With P0
            .X = gdpBNeckPt.X - 0.5 + udtSetting.BNeckWidth
            .Y = CbNeckPt.Y + 2 + udtSetting.BNeckHeight
        End With

        ' The middle point sits 1 above P0 and 0.125 left of it (offsets of -0.625 against -0.5).
        ' This first arc runs from the side neck point up to the bell top.
        dpP1.X = gdpBNeckPt.X - 0.625 + udtSetting.BNeckWidth
        dpP1.Y = P0.Y + 1
		AddArcBP(BNeckPt, dpP1, P0)

        ' dpP0 is the bell shoulder, 0.5 right of and 1 above centre back. The second arc joins it
        ' to P0 through a point at the same height, and the third drops from it to CbNeckPt. dpP1
        ' is reused for each arc, so it must be reset just before each AddArcBP.
        dpP0.X = CbNeckPt.X + 0.5
        dpP0.Y = CbNeckPt.Y + 1

        dpP1.X = CbNeckPt.X + 1
        dpP1.Y = dpP0.Y
		AddArcBP(dpP0, dpP1, P0)

        dpP1.X = CbNeckPt.X + 0.25
        dpP1.Y = CbNeckPt.Y
		AddArcBP(CbNeckPt, dpP1, dpP0)
		
	End Sub
	
	'To draw back double-diamond neckline; Pass thru Bneck point and back finished length
	'Layer # and layer color
	Friend Sub DrawBackDoubleDiamondNeckline(ByVal BNeckPt As Point2d, ByVal BackFinLength As Double, ByVal iLayerNum As Integer, ByVal LayerColor As System.Drawing.Color)
		
		Dim Cwidth As Double
		Dim midpt As Point2d
        Dim tmpPt As Point2d

		' Sets how far each diamond's outer point sits right of centre back. With BNeckWidth = 0
		' it is 2.
		Cwidth = 2 + udtSetting.BNeckWidth
		
        modLIBGlobals.gActiveCAD.SetLayer(-1, iLayerNum)
        modLIBGlobals.gActiveCAD.SetColor(-1, LayerColor)

		' For ULength 0, 1 or 3 the finished length is dropped, so the lower end is measured from
		' Y = 0 instead.
		Select Case udtStyle.ULength
			Case 0, 1, 3
				BackFinLength = 0
		End Select
		
		GetCbNeckPoint(CbNeckPt)
		
		' CenterTop sits ButtonWidth + 1 below the centre-back neck point. For example,
		' ButtonWidth 0.5 and CbNeckPt.Y 16 give 14.5.
		CenterTop.X = CbNeckPt.X
        CenterTop.Y = CbNeckPt.Y - (udtSetting.ButtonWidth + 1)
		
		With tmpPt
			.X = CbNeckPt.X
			.Y = BackFinLength
		End With
		
		' midpt lies halfway between CbNeckPt and the point at the finished length. With
		' BackFinLength zeroed and CbNeckPt.Y = 16, midpt.Y = 8, and that height splits the two
		' diamonds.
		LocateMid(CbNeckPt, tmpPt, midpt)
		
		' The lower centre point is raised ButtonWidth + 1 above the finished length. It is copied
		' to gdpCbWaistPt for code outside this module.
		CbWaistPt.X = CbNeckPt.X
        CbWaistPt.Y = tmpPt.Y + (udtSetting.ButtonWidth + 1)
        gdpCbWaistPt.X = CbWaistPt.X
        gdpCbWaistPt.Y = CbWaistPt.Y

        dpP1.X = CbNeckPt.X + 0.5
        dpP1.Y = CbNeckPt.Y
		' The neck curve runs from centre back, through a point 0.5 to the right, to the side neck
		' point. gdBNeckLength is measured from the same three points straight after drawing, so
		' the two stay in step.
		AddArcBP(CbNeckPt, dpP1, BNeckPt)
		gdBNeckLength = LENGTHOFARC(CbNeckPt, dpP1, BNeckPt)
		
		AddLineBP(CbNeckPt, CenterTop)
		
		' The upper diamond spans CenterTop to P2, 0.5 above midpt. Its outer vertex is the
		' midpoint of that span pushed Cwidth to the right.
		P2.X = CbNeckPt.X
		P2.Y = midpt.Y + 0.5
		
		LocateMid(CenterTop, P2, dpP0)
		dpP0.X = dpP0.X + Cwidth
		AddLineBP(CenterTop, dpP0)
		AddLineBP(dpP0, P2)
		
		' P1 sits 0.5 below midpt, so a straight centre segment 1 long (for example from 8.5 down
		' to 7.5) separates the two diamonds. The lower diamond runs from P1 to CbWaistPt, built
		' the same way.
		P1.X = midpt.X
		P1.Y = midpt.Y - 0.5
		
		AddLineBP(P2, P1)
		
		LocateMid(P1, CbWaistPt, dpP0)
		dpP0.X = dpP0.X + Cwidth
		AddLineBP(P1, dpP0)
		AddLineBP(dpP0, CbWaistPt)
		
	End Sub
	
	'To draw back double-keyhole neckline; Pass thru Bneck point and back finished length
	'Layer # and layer color
	Friend Sub DrawBackDoubleKeyholeNeckline(ByVal BNeckPt As Point2d, ByVal BackFinLength As Double, ByVal iLayerNum As Integer, ByVal LayerColor As System.Drawing.Color)
		
        Dim midpt As Point2d
        Dim tmpPt As Point2d
		Dim ctrX As Double
		
        ' ctrX is the fixed X given to both keyhole arcs as their middle point. With gdBodyWidth =
        ' 10 and BNeckWidth = 0 it is -9.75.
        ctrX = -(gdBodyWidth - 0.25 - udtSetting.BNeckWidth)

        modLIBGlobals.gActiveCAD.SetLayer(-1, iLayerNum)
        modLIBGlobals.gActiveCAD.SetColor(-1, LayerColor)

		Select Case udtStyle.ULength
			Case 0, 1, 3
				BackFinLength = 0
		End Select
		
		GetCbNeckPoint(CbNeckPt)
		
		CenterTop.X = CbNeckPt.X
        CenterTop.Y = CbNeckPt.Y - (udtSetting.ButtonWidth + 1)
		
		With tmpPt
			.X = CbNeckPt.X
			.Y = BackFinLength
		End With
		
		LocateMid(CbNeckPt, tmpPt, midpt)
		
		CbWaistPt.X = CbNeckPt.X
        CbWaistPt.Y = tmpPt.Y + (udtSetting.ButtonWidth + 1)
        gdpCbWaistPt.X = CbWaistPt.X
        gdpCbWaistPt.Y = CbWaistPt.Y

        dpP1.X = CbNeckPt.X + 0.5
        dpP1.Y = CbNeckPt.Y
		AddArcBP(CbNeckPt, dpP1, BNeckPt)
		gdBNeckLength = LENGTHOFARC(CbNeckPt, dpP1, BNeckPt)
		
		AddLineBP(CbNeckPt, CenterTop)
		
		' The upper keyhole arc runs from CenterTop to P2, which sits 0.5 above midpt, with its
		' middle point 0.75 above midpt.
		dpP1.X = ctrX
		dpP1.Y = midpt.Y + 0.75
		
		P2.X = CbNeckPt.X
		P2.Y = midpt.Y + 0.5
		AddArcBP(CenterTop, dpP1, P2)
		
		P1.X = midpt.X
		P1.Y = midpt.Y - 0.5
		
		AddLineBP(P2, P1)
		
		' The lower arc mirrors the upper one: its middle point is 0.75 below midpt, and it runs
		' from P1 to the lower centre point.
		dpP1.X = ctrX
		dpP1.Y = midpt.Y - 0.75
		AddArcBP(P1, dpP1, CbWaistPt)
		
	End Sub
	
	'To draw back double-pointed neckline; Pass thru Bneck point
	'Layer # and layer color
	Friend Sub DrawBackDoublePointedNeckline(ByVal BNeckPt As Point2d, ByVal iLayerNum As Integer, ByVal LayerColor As System.Drawing.Color)
		
        modLIBGlobals.gActiveCAD.SetLayer(-1, iLayerNum)
        modLIBGlobals.gActiveCAD.SetColor(-1, LayerColor)

		GetCbNeckPoint(CbNeckPt)
		GetExtensions(FExtension, BExtension)
		
        ' CenterTop is the outer point, 1 right of the global gdpBNeckPt plus BNeckWidth, at neck
        ' height plus BNeckHeight.
        CenterTop.X = gdpBNeckPt.X + 1 + udtSetting.BNeckWidth
		CenterTop.Y = CbNeckPt.Y + udtSetting.BNeckHeight

        dpP1.X = CbNeckPt.X + 0.5
		dpP1.Y = CenterTop.Y

		' CenterBottom sits 1 to the left and half of BNeckDepth lower. BNeckDepth 4 puts it 2
		' below CenterTop. The lower centre point shares its height.
		CenterBottom.X = CenterTop.X - 1
        CenterBottom.Y = CenterTop.Y - (udtSetting.BNeckDepth / 2)

		CbWaistPt.X = CbNeckPt.X
		CbWaistPt.Y = CenterBottom.Y
        gdpCbWaistPt.X = CbWaistPt.X
        gdpCbWaistPt.Y = CbWaistPt.Y

        ' The shape is made of straight lines only, with no neck arc, so gdBNeckLength is not
        ' updated by this sub.
        AddLineBP(BNeckPt, CenterTop)
        AddLineBP(dpP1, CenterTop)
        AddLineBP(dpP1, CenterBottom)
        AddLineBP(CbWaistPt, CenterBottom)
		
	End Sub
	
	'To draw back double-triangle neckline; Pass thru Bneck point and back finished length
	'Layer # and layer color
	Friend Sub DrawBackDoubleTriangleNeckline(ByVal BNeckPt As Point2d, ByVal BackFinLength As Double, ByVal iLayerNum As Integer, ByVal LayerColor As System.Drawing.Color)
		
		Dim Cwidth As Double
        Dim midpt As Point2d
        Dim tmpPt As Point2d
		
		' Cwidth is the horizontal reach of each triangle. With BNeckWidth = 0 it is 2.
		Cwidth = 2 + udtSetting.BNeckWidth

        modLIBGlobals.gActiveCAD.SetLayer(-1, iLayerNum)
        modLIBGlobals.gActiveCAD.SetColor(-1, LayerColor)

		Select Case udtStyle.ULength
			Case 0, 1, 3
				BackFinLength = 0
		End Select
		
		GetCbNeckPoint(CbNeckPt)

		CenterTop.X = CbNeckPt.X
        CenterTop.Y = CbNeckPt.Y - (udtSetting.ButtonWidth + 1)

		With tmpPt
			.X = CbNeckPt.X
			.Y = BackFinLength
		End With

		LocateMid(CbNeckPt, tmpPt, midpt)
		
		CbWaistPt.X = CbNeckPt.X
        CbWaistPt.Y = tmpPt.Y + (udtSetting.ButtonWidth + 1)
        gdpCbWaistPt.X = CbWaistPt.X
        gdpCbWaistPt.Y = CbWaistPt.Y

        dpP1.X = CbNeckPt.X + 0.5
        dpP1.Y = CbNeckPt.Y
		AddArcBP(CbNeckPt, dpP1, BNeckPt)
		gdBNeckLength = LENGTHOFARC(CbNeckPt, dpP1, BNeckPt)

		AddLineBP(CbNeckPt, CenterTop)

        ' The upper triangle runs across from CenterTop by Cwidth to dpP0, then slants back to P1
        ' at 0.5 above midpt.
        dpP0.X = CenterTop.X + Cwidth
        dpP0.Y = CenterTop.Y
		AddLineBP(CenterTop, dpP0)
		
		P1.X = midpt.X
		P1.Y = midpt.Y + 0.5
		
		AddLineBP(dpP0, P1)
		
		' P2 sits 0.5 below midpt and is joined to P1 along centre back. dpP0 is reused as the
		' lower triangle's outer corner, Cwidth right of the lower centre point.
		P2.X = midpt.X
		P2.Y = midpt.Y - 0.5
		AddLineBP(P2, P1)
		
		dpP0.X = CbWaistPt.X + Cwidth
		dpP0.Y = CbWaistPt.Y
		
		AddLineBP(P2, dpP0)
		AddLineBP(dpP0, CbWaistPt)
		
	End Sub
	
	'To draw back inverted-triangle neckline; Pass thru Bneck point and back finished length
	'Layer # and layer color
	Friend Sub DrawBackInvertedTriangleNeckline(ByVal BNeckPt As Point2d, ByVal BackFinLength As Double, ByVal iLayerNum As Integer, ByVal LayerColor As System.Drawing.Color)
		
		Dim Cwidth As Double
		
        ' Cwidth is 4 plus BNeckWidth, the width of the top edge.
        Cwidth = 4 + udtSetting.BNeckWidth

        modLIBGlobals.gActiveCAD.SetLayer(-1, iLayerNum)
		modLIBGlobals.gActiveCAD.SetColor(-1, LayerColor)
		
		GetCbNeckPoint(CbNeckPt)
		GetExtensions(FExtension, BExtension)
		
		Select Case udtStyle.ULength
			Case 0, 1, 3
				BackFinLength = 0
		End Select
		
		CenterTop.X = CbNeckPt.X
        CenterTop.Y = CbNeckPt.Y - (udtSetting.ButtonWidth + 1)
		
		CbWaistPt.X = CbNeckPt.X
		
		' For ULength 0 or 3 the lower point hangs BNeckDepth below CenterTop; for example 14.5 -
		' 4 = 10.5. ULength 1 falls to the Else branch with BackFinLength already zeroed, which
		' gives ButtonWidth + 1.
		If (udtStyle.ULength = 0) Or (udtStyle.ULength = 3) Then
            CbWaistPt.Y = CenterTop.Y - udtSetting.BNeckDepth
		Else
            CbWaistPt.Y = BackFinLength + (udtSetting.ButtonWidth + 1)
		End If
        gdpCbWaistPt.X = CbWaistPt.X
        gdpCbWaistPt.Y = CbWaistPt.Y

        dpP1.X = CbNeckPt.X + 0.5
        dpP1.Y = CbNeckPt.Y
		AddArcBP(CbNeckPt, dpP1, BNeckPt)
		gdBNeckLength = LENGTHOFARC(CbNeckPt, dpP1, BNeckPt)
		
		' BClosure 0 draws a plain centre-back line, and any other value goes to DrawCB.
		If udtStyle.BClosure = 0 Then
			AddLineBP(CbNeckPt, CenterTop)
		Else
			DrawCB(CbNeckPt, CenterTop)
		End If
		
		' P1 is level with CenterTop, so the wide edge is at the top and the triangle narrows to
		' the lower centre point.
		P1.X = CbNeckPt.X + Cwidth
		P1.Y = CenterTop.Y
		
		AddLineBP(CenterTop, P1)
		AddLineBP(CbWaistPt, P1)
		
		' Only BClosure 1 or 3 adds the button extension. Another non-zero value, such as 2, gets
		' DrawCB but no extension.
		Select Case udtStyle.BClosure
			Case 1, 3
				DrawBackDiamondNeckButtonExtension(CbNeckPt)
			Case Else
				'No back closure
		End Select
		
	End Sub
	
	'To draw back heart-shaped neckline; Pass thru Bneck point and layer # and layer color
	Friend Sub DrawBackHeartNeckline(ByVal BNeckPt As Point2d, ByVal iLayerNum As Integer, ByVal LayerColor As System.Drawing.Color)
		
		Dim middlept As Point2d
        Dim Cwidth As Double
		
		' This shape uses fixed sizes rather than settings. With CbNeckPt.Y = 16, CenterTop is 13,
		' the lower point 7, and middlept 10.
		Cwidth = 3
        modLIBGlobals.gActiveCAD.SetLayer(-1, iLayerNum)
		modLIBGlobals.gActiveCAD.SetColor(-1, LayerColor)
		
		GetCbNeckPoint(CbNeckPt)
		
		CenterTop.X = CbNeckPt.X
		CenterTop.Y = CbNeckPt.Y - 3
		
		CbWaistPt.X = CbNeckPt.X
		CbWaistPt.Y = CenterTop.Y - 6
		
		LocateMid(CenterTop, CbWaistPt, middlept)

        gdpCbWaistPt.X = CbWaistPt.X
        gdpCbWaistPt.Y = CbWaistPt.Y

        dpP1.X = CbNeckPt.X + 0.5
        dpP1.Y = CbNeckPt.Y
		AddArcBP(CbNeckPt, dpP1, BNeckPt)
		gdBNeckLength = LENGTHOFARC(CbNeckPt, dpP1, BNeckPt)
		
		If udtStyle.BClosure = 0 Then
			AddLineBP(CbNeckPt, CenterTop)
		Else
			DrawCB(CbNeckPt, CenterTop)
		End If
		
		' The heart lobe is an arc from CenterTop, through a point 0.25 right and 0.25 up, out to
		' P2, which sits 3 right at the middle height. A straight line then returns to the lower
		' point.
		P1.X = CbNeckPt.X + 0.25
		P1.Y = CenterTop.Y + 0.25
		
		P2.X = CbNeckPt.X + Cwidth
		P2.Y = middlept.Y
		
		AddArcBP(CenterTop, P1, P2)
		AddLineBP(CbWaistPt, P2)
		
		Select Case udtStyle.BClosure
			Case 1, 3
				DrawBackDiamondNeckButtonExtension(CbNeckPt)
			Case Else
				'No back closure
		End Select
		
	End Sub
	
	'To draw back hexagon-shaped neckline; Pass thru Bneck point and back finished length
	'Layer # and layer color
	Friend Sub DrawBackHexagonNeckline(ByVal BNeckPt As Point2d, ByVal BackFinLength As Double, ByVal iLayerNum As Integer, ByVal LayerColor As System.Drawing.Color)
		
		Dim Cwidth As Double
        Dim middlept As Point2d
		
        ' With BNeckWidth = 0, Cwidth is 4. The top and bottom edges end 2 right of centre back,
        ' and the side vertex sits 4 right at the middle height.
        Cwidth = 4 + udtSetting.BNeckWidth

        modLIBGlobals.gActiveCAD.SetLayer(-1, iLayerNum)
		modLIBGlobals.gActiveCAD.SetColor(-1, LayerColor)
		
		GetCbNeckPoint(CbNeckPt)
		
		Select Case udtStyle.ULength
			Case 0, 1, 3
				BackFinLength = 0
		End Select
		
		CenterTop.X = CbNeckPt.X
        CenterTop.Y = CbNeckPt.Y - (udtSetting.ButtonWidth + 1)
		
		CbWaistPt.X = CbNeckPt.X
		
		If (udtStyle.ULength = 0) Or (udtStyle.ULength = 3) Then
            CbWaistPt.Y = CenterTop.Y - udtSetting.BNeckDepth
		Else
            CbWaistPt.Y = BackFinLength + (udtSetting.ButtonWidth + 1)
		End If
        gdpCbWaistPt.X = CbWaistPt.X
        gdpCbWaistPt.Y = CbWaistPt.Y

		LocateMid(CenterTop, CbWaistPt, middlept)

		dpP1.X = CbNeckPt.X + 0.5
		dpP1.Y = CbNeckPt.Y
		AddArcBP(CbNeckPt, dpP1, BNeckPt)
        gdBNeckLength = LENGTHOFARC(CbNeckPt, dpP1, BNeckPt)
		
		If udtStyle.BClosure = 0 Then
			AddLineBP(CbNeckPt, CenterTop)
		Else
			DrawCB(CbNeckPt, CenterTop)
		End If
		
		P0.X = CbNeckPt.X + (Cwidth / 2)
		P0.Y = CenterTop.Y
		
		P1.X = CbNeckPt.X + (Cwidth / 2)
		P1.Y = P0.Y
		AddLineBP(CenterTop, P1)
		
		P2.X = CbNeckPt.X + Cwidth
		P2.Y = middlept.Y
		AddLineBP(P1, P2)
		
		' P1 is reused for the lower corner, after the top edge has already been drawn with its
		' earlier value.
		P1.X = CbNeckPt.X + (Cwidth / 2)
		P1.Y = CbWaistPt.Y
		AddLineBP(P2, P1)
		
		AddLineBP(CbWaistPt, P1)
		
		Select Case udtStyle.BClosure
			Case 1, 3
				DrawBackDiamondNeckButtonExtension(CbNeckPt)
			Case Else
				'No back closure
		End Select
		
	End Sub
	
	'To draw back horseshoe neckline; Pass thru Bneck point and back finished length
	'Layer # and layer color
	Friend Sub DrawBackHorseshoeNeckline(ByVal BNeckPt As Point2d, ByVal BackFinLength As Double, ByVal iLayerNum As Integer, ByVal LayerColor As System.Drawing.Color)
		
		Dim radius As Double
        Dim Cwidth As Double
		Dim tmpPt As Point2d
        Dim midpt As Point2d
		
		radius = udtSetting.ButtonWidth + 0.5
		Cwidth = 5
		
        modLIBGlobals.gActiveCAD.SetLayer(-1, iLayerNum)
		modLIBGlobals.gActiveCAD.SetColor(-1, LayerColor)
		
		Select Case udtStyle.ULength
			Case 0, 1, 3
				BackFinLength = 0
		End Select
		
		GetCbNeckPoint(CbNeckPt)
		
		CenterTop.X = CbNeckPt.X
        CenterTop.Y = CbNeckPt.Y - (udtSetting.ButtonWidth + 1)
		
		' tmpPt takes the X of the side neck point rather than centre back, so the horseshoe's
		' lower end sits below BNeckPt at the raised finished length.
		tmpPt.X = BNeckPt.X
        tmpPt.Y = BackFinLength + (udtSetting.ButtonWidth + 1)

		' Locate is given BNeckDepth as the distance from CbNeckPt toward tmpPt. Only the Y of the
		' point it returns is used, to set P2's height.
		Locate(CbNeckPt, tmpPt, udtSetting.BNeckDepth, midpt)

		CbWaistPt.X = CbNeckPt.X
		CbWaistPt.Y = tmpPt.Y
        gdpCbWaistPt.X = CbWaistPt.X
        gdpCbWaistPt.Y = CbWaistPt.Y

        dpP1.X = CbNeckPt.X + 0.5
        dpP1.Y = CbNeckPt.Y
		AddArcBP(CbNeckPt, dpP1, BNeckPt)
        gdBNeckLength = LENGTHOFARC(CbNeckPt, dpP1, BNeckPt)
		
		If udtStyle.BClosure = 0 Then
			AddLineBP(CbNeckPt, CenterTop)
		Else
			DrawCB(CbNeckPt, CenterTop)
		End If
		
		dpP0.X = CenterTop.X + 0.25
		dpP0.Y = CenterTop.Y
		
		' P2 is the widest point, 5 right of CenterTop. The upper arc bends through a point 0.25
		' right of CenterTop.
		P2.X = CenterTop.X + Cwidth
        P2.Y = midpt.Y
		AddArcBP(CenterTop, dpP0, P2)
		
        ' LocatePtArc takes the upper arc's points with -0.25, and its result becomes the middle
        ' point of the lower arc from P2 to tmpPt. A line from the lower centre point closes the
        ' shape.
        LocatePtArc(P2, dpP0, CenterTop, -0.25, dpP1)

        AddArcBP(P2, dpP1, tmpPt)
		AddLineBP(CbWaistPt, tmpPt)

		Select Case udtStyle.BClosure
			Case 1, 3
				DrawBackDiamondNeckButtonExtension(CbNeckPt)
			Case Else
				'No back closure
		End Select
		
	End Sub
	
	'To draw back knotted neckline; Pass thru Bneck point and back finished length
	'Layer # and layer color
	Friend Sub DrawBackKnottedNeckline(ByVal BNeckPt As Point2d, ByVal BackFinLength As Double, ByVal iLayerNum As Integer, ByVal LayerColor As System.Drawing.Color)
		
		Dim Cwidth As Double
		
		Cwidth = 4 + udtSetting.BNeckWidth
		
        modLIBGlobals.gActiveCAD.SetLayer(-1, iLayerNum)
		modLIBGlobals.gActiveCAD.SetColor(-1, LayerColor)
		
		GetCbNeckPoint(CbNeckPt)
		
		Select Case udtStyle.ULength
			Case 0, 1, 3
				BackFinLength = 0
		End Select
		
		' CenterTop sits a fixed 2 below the neck. The lower point is placed at the finished
		' length itself, with no ButtonWidth raise.
		CenterTop.X = CbNeckPt.X
		CenterTop.Y = CbNeckPt.Y - 2
		
		CbWaistPt.X = CbNeckPt.X
		CbWaistPt.Y = BackFinLength
        gdpCbWaistPt.X = CbWaistPt.X
        gdpCbWaistPt.Y = CbWaistPt.Y

		' Centre back is shifted 1 to the left only after the lower point has been recorded, so
		' gdpCbWaistPt keeps the unshifted X. Because the neck is a straight line here, its length
		' comes from LINELENGTH. The shifted CbNeckPt stays in the module field.
		CbNeckPt.X = CbNeckPt.X - 1
		CenterTop.X = CbNeckPt.X
		
		AddLineBP(CbNeckPt, BNeckPt)
        gdBNeckLength = LINELENGTH(CbNeckPt, BNeckPt)
		AddLineBP(CbNeckPt, CenterTop)
		
		P1.X = CbNeckPt.X + Cwidth
		P1.Y = CenterTop.Y
		
		AddLineBP(CenterTop, P1)
		AddLineBP(CbWaistPt, P1)

        '*** To insert Centre Knot  *** Date: 5/28/2019
        If giComponentFlag <> 2 Then RectangleTemplate(2, 2, "Knot", 131, colYFront)

	End Sub
	
	'To draw back laced-style neckline; Pass thru Bneck point and back finished length
	'Layer # and layer color
	Friend Sub DrawBackLacedNeckline(ByVal BNeckPt As Point2d, ByVal BackFinLength As Double, ByVal iLayerNum As Integer, ByVal LayerColor As System.Drawing.Color)
		
        Dim tmppt1 As Point2d

        modLIBGlobals.gActiveCAD.SetLayer(-1, iLayerNum)
        modLIBGlobals.gActiveCAD.SetColor(-1, LayerColor)
		
		Select Case udtStyle.ULength
			Case 0, 1, 3
				BackFinLength = 0
		End Select
		
		GetCbNeckPoint(CbNeckPt)
		
		' Only two lines are drawn: straight down from BNeckPt to the raised finished-length
		' height, then across to centre back. There is no neck arc, so gdBNeckLength is left as it
		' was.
		tmppt1.X = BNeckPt.X
		tmppt1.Y = BackFinLength
        tmppt1.Y = BackFinLength + (udtSetting.ButtonWidth + 1)

        CbWaistPt.X = CbNeckPt.X
        CbWaistPt.Y = tmppt1.Y
        gdpCbWaistPt.X = CbWaistPt.X
        gdpCbWaistPt.Y = CbWaistPt.Y

		AddLineBP(BNeckPt, tmppt1)
		
		dpP0.X = CbNeckPt.X
		dpP0.Y = tmppt1.Y

		AddLineBP(dpP0, tmppt1)
		
	End Sub
	
	'To draw back open-cowl-style neckline; Pass thru Bneck point and back finished length
	'Layer # and layer color
	Friend Sub DrawBackOpenCowlNeckline(ByVal BNeckPt As Point2d, ByVal BackFinLength As Double, ByVal iLayerNum As Integer, ByVal LayerColor As System.Drawing.Color)
		
        Dim tmpPt As Point2d
		Dim Cwidth As Double
		
        Cwidth = 4 + udtSetting.BNeckWidth

        modLIBGlobals.gActiveCAD.SetLayer(-1, iLayerNum)
        modLIBGlobals.gActiveCAD.SetColor(-1, LayerColor)

		GetExtensions(FExtension, BExtension)
		GetCbNeckPoint(CbNeckPt)
		
		Select Case udtStyle.ULength
			Case 0, 1, 3
				BackFinLength = 0
		End Select
		
		CenterTop.X = CbNeckPt.X
        CenterTop.Y = CbNeckPt.Y - (udtSetting.ButtonWidth + 1)
		
		'Draw back cowl
		tmpPt.X = CbNeckPt.X
		' tmpPt is the centre-back point at the finished length, which is Y = 0 for ULength 0, 1
		' or 3.
		tmpPt.Y = BackFinLength
		
		' Here the lower point moves Cwidth left of centre back and half of udtMeas.Cb below the
		' neck. For example, Cb 16 with CbNeckPt.Y 16 gives Y 8, and Cwidth 4 shifts X by -4.
		CbWaistPt.X = CbNeckPt.X - Cwidth
		CbWaistPt.Y = CbNeckPt.Y - (udtMeas.Cb / 2)
        gdpCbWaistPt.X = CbWaistPt.X
        gdpCbWaistPt.Y = CbWaistPt.Y

        dpP1.X = CbNeckPt.X + 0.5
		dpP1.Y = CbNeckPt.Y
		AddArcBP(CbNeckPt, dpP1, BNeckPt)
		gdBNeckLength = LENGTHOFARC(CbNeckPt, dpP1, BNeckPt)
		
		If udtStyle.BClosure = 0 Then
			AddLineBP(CbNeckPt, CenterTop)
		Else
			DrawCB(CbNeckPt, CenterTop)
		End If
		
		' P1 sits Cwidth right of centre back at the same height. The horizontal line from P1 to
		' the lower point spans 2 × Cwidth, and a last line drops from there to tmpPt.
		P1.X = CbNeckPt.X + Cwidth
		P1.Y = CbWaistPt.Y
		
		AddLineBP(CenterTop, P1)
		AddLineBP(CbWaistPt, P1)
		AddLineBP(CbWaistPt, tmpPt)

		Select Case udtStyle.BClosure
			Case 1, 3
				DrawBackDiamondNeckButtonExtension(CbNeckPt)
			Case Else
				'No back closure
		End Select
		
	End Sub
	
	'To draw back open-scalloped neckline; Pass thru Bneck point
	'Layer # and layer color
	Friend Sub DrawBackOpenScallopedNeckline(ByVal BNeckPt As Point2d, ByVal iLayerNum As Integer, ByVal LayerColor As System.Drawing.Color)
		
		Dim Cwidth As Double
		Dim waistvalue As Double

		Cwidth = 5

		modLIBGlobals.gActiveCAD.SetLayer(-1, iLayerNum)
		modLIBGlobals.gActiveCAD.SetColor(-1, LayerColor)
		
		' waistvalue stands in for a finished length, which this sub does not take: it is 0 for
		' ULength 0, 1 or 3, and udtSetting.RaiseWaist otherwise.
		Select Case udtStyle.ULength
			Case 0, 1, 3
				waistvalue = 0
			Case Else
                waistvalue = udtSetting.RaiseWaist
		End Select
		
		GetCbNeckPoint(CbNeckPt)
		GetExtensions(FExtension, BExtension)
		
		CenterTop.X = CbNeckPt.X
        CenterTop.Y = CbNeckPt.Y - (udtSetting.ButtonWidth + 1)
		
		CbWaistPt.X = CbNeckPt.X
        CbWaistPt.Y = waistvalue + (udtSetting.ButtonWidth + 1)
        gdpCbWaistPt.X = CbWaistPt.X
        gdpCbWaistPt.Y = CbWaistPt.Y

        dpP1.X = CbNeckPt.X + 0.5
		dpP1.Y = CbNeckPt.Y
		AddArcBP(CbNeckPt, dpP1, BNeckPt)
		gdBNeckLength = LENGTHOFARC(CbNeckPt, dpP1, BNeckPt)
		
		If udtStyle.BClosure = 0 Then
			AddLineBP(CbNeckPt, CenterTop)
		Else
			DrawCB(CbNeckPt, CenterTop)
		End If

        ' P1 is the lower outer corner, 5 right of centre back at the lower point's height.
        P1.X = CbNeckPt.X + Cwidth
        P1.Y = CbWaistPt.Y

        LegLength = LINELENGTH(CenterTop, P1) / 3
        Locate(CenterTop, P1, LegLength, P2)

        LocateMid(CenterTop, P2, dpP0)
        dpP0.X = dpP0.X + 1
        AddArcBP(CenterTop, dpP0, P2)

        Locate(CenterTop, P1, LegLength * 2, P3)
		
        LocateMid(P2, P3, dpP0)
        dpP0.X = dpP0.X + 1
        AddArcBP(P2, dpP0, P3)
		
        LocateMid(P3, P1, dpP0)
        dpP0.X = dpP0.X + 1
        AddArcBP(P3, dpP0, P1)

        AddLineBP(CbWaistPt, P1)

		Select Case udtStyle.BClosure
			Case 1, 3
				DrawBackDiamondNeckButtonExtension(CbNeckPt)
			Case Else
				'No back closure
		End Select
		
	End Sub
	
	'To draw back open-square neckline; Pass thru Bneck point and back finished length
	'Layer # and layer color
	Friend Sub DrawBackOpenSquareNeckline(ByVal BNeckPt As Point2d, ByVal BackFinLength As Double, ByVal iLayerNum As Integer, ByVal LayerColor As System.Drawing.Color)
		
        Dim Cwidth As Double
		Dim middlept As Point2d
		
		Cwidth = 4 + udtSetting.BNeckWidth

        modLIBGlobals.gActiveCAD.SetLayer(-1, iLayerNum)
        modLIBGlobals.gActiveCAD.SetColor(-1, LayerColor)
		
		Select Case udtStyle.ULength
			Case 0, 1, 3
				BackFinLength = 0
		End Select
		
		GetCbNeckPoint(CbNeckPt)
		GetExtensions(FExtension, BExtension)
		
		CenterTop.X = CbNeckPt.X
        CenterTop.Y = CbNeckPt.Y - (udtSetting.ButtonWidth + 1)
		
		CbWaistPt.X = CbNeckPt.X

		If (udtStyle.ULength = 0) Or (udtStyle.ULength = 3) Then
            CbWaistPt.Y = CenterTop.Y - udtSetting.BNeckDepth
		Else
            CbWaistPt.Y = BackFinLength + (udtSetting.ButtonWidth + 1)
		End If
        gdpCbWaistPt.X = CbWaistPt.X
        gdpCbWaistPt.Y = CbWaistPt.Y

		LocateMid(CenterTop, CbWaistPt, middlept)
		
		' P1 and P2 form the vertical edge Cwidth / 2 right of centre back, which is 2 with
		' BNeckWidth = 0. CenterTop to P1 is the top and P2 to the lower point is the bottom.
		P1.X = CbNeckPt.X + (Cwidth / 2)
		P1.Y = CenterTop.Y
		
		P2.X = CbNeckPt.X + (Cwidth / 2)
		P2.Y = CbWaistPt.Y
		
		dpP1.X = CbNeckPt.X + 0.5
        dpP1.Y = CbNeckPt.Y
		AddArcBP(CbNeckPt, dpP1, BNeckPt)
        gdBNeckLength = LENGTHOFARC(CbNeckPt, dpP1, BNeckPt)
		
		If udtStyle.BClosure = 0 Then
			AddLineBP(CbNeckPt, CenterTop)
		Else
			DrawCB(CbNeckPt, CenterTop)
		End If
		
		AddLineBP(CenterTop, P1)
		AddLineBP(P1, P2)
		AddLineBP(CbWaistPt, P2)
		
		Select Case udtStyle.BClosure
			Case 1, 3
				DrawBackDiamondNeckButtonExtension(CbNeckPt)
			Case Else
				'No back closure
		End Select
		
	End Sub
	
	'To draw back oval-shaped neckline; Pass thru Bneck point and Layer # and layer color
	Friend Sub DrawBackOvalNeckline(ByVal BNeckPt As Point2d, ByVal iLayerNum As Integer, ByVal LayerColor As System.Drawing.Color)
		
        Dim CenterTop As Point2d
        Dim tmpPt As Point2d

		modLIBGlobals.gActiveCAD.SetLayer(-1, iLayerNum)
		modLIBGlobals.gActiveCAD.SetColor(-1, LayerColor)
		
		GetExtensions(FExtension, BExtension)
		GetCbNeckPoint(CbNeckPt)
		
		' After GetCbNeckPoint, the neck Y is replaced by udtMeas.Cb - 0.5 while X is kept. The
		' change stays in the module field.
		CbNeckPt.Y = udtMeas.Cb - 0.5
		CenterTop.X = CbNeckPt.X
        CenterTop.Y = CbNeckPt.Y - (udtSetting.ButtonWidth + 1)
		
		tmpPt.X = CbNeckPt.X
		tmpPt.Y = CenterTop.Y - udtSetting.BNeckDepth
		
		CbWaistPt.X = CbNeckPt.X
		CbWaistPt.Y = tmpPt.Y
        gdpCbWaistPt.X = CbWaistPt.X
        gdpCbWaistPt.Y = CbWaistPt.Y

        dpP1.X = CbNeckPt.X + 0.5
        dpP1.Y = CbNeckPt.Y
		AddArcBP(CbNeckPt, dpP1, BNeckPt)
		gdBNeckLength = LENGTHOFARC(CbNeckPt, dpP1, BNeckPt)
		
		dpP1.X = CbNeckPt.X
        dpP1.Y = CbNeckPt.Y - (udtSetting.ButtonWidth + 1)
		
		If udtStyle.BClosure = 0 Then
			AddLineBP(CbNeckPt, CenterTop)
		Else
			DrawCB(CbNeckPt, CenterTop)
		End If
		
		dpP1.X = CbNeckPt.X + 0.5
		dpP1.Y = CenterTop.Y
		
        ' dpP2 is the widest point of the oval, BNeckDepth + 1 right of centre back and half of
        ' BNeckDepth below CenterTop. BNeckDepth 4 puts it 5 right and 2 down. Both oval arcs end
        ' there, one from CenterTop and one from tmpPt.
        dpP2.X = CbNeckPt.X + (udtSetting.BNeckDepth + 1)
        dpP2.Y = CenterTop.Y - (udtSetting.BNeckDepth / 2)
		AddArcBP(CenterTop, dpP1, dpP2)
		
        dpP1.X = tmpPt.X + 0.5
        dpP1.Y = tmpPt.Y

		AddArcBP(tmpPt, dpP1, dpP2)

		Select Case udtStyle.BClosure
			Case 1, 3
				DrawBackDiamondNeckButtonExtension(CbNeckPt)
			Case Else
				'No back closure
		End Select
		
	End Sub
	
	'To draw back petal-style neckline; Pass thru Bneck point and back finished length
	'Layer # and layer color
	Friend Sub DrawBackPetalNeckline(ByVal BNeckPt As Point2d, ByVal BackFinLength As Double, ByVal iLayerNum As Integer, ByVal LayerColor As System.Drawing.Color)
		
		Dim Cwidth As Double
		Dim ArcPt As Point2d
		Dim QuarterPt As Point2d
		Dim InnerPt As Point2d
		
		Cwidth = 3
		modLIBGlobals.gActiveCAD.SetLayer(-1, iLayerNum)
		modLIBGlobals.gActiveCAD.SetColor(-1, LayerColor)
		
		GetExtensions(FExtension, BExtension)
		GetCbNeckPoint(CbNeckPt)
		
		Select Case udtStyle.ULength
			Case 0, 1, 3
				BackFinLength = 0
		End Select
		
		dpP1.X = CbNeckPt.X + 0.5
		dpP1.Y = CbNeckPt.Y
		LegLength = LENGTHOFARC(CbNeckPt, dpP1, BNeckPt)
		' ArcPt and P1 are taken along the neck curve at 1 and 1.25. The neck is then drawn only
		' from ArcPt through P1 to BNeckPt, and gdBNeckLength measures that shortened curve.
		LocatePtArc(CbNeckPt, dpP1, BNeckPt, 1, ArcPt)
		LocatePtArc(CbNeckPt, dpP1, BNeckPt, 1.25, P1)
		gdBNeckLength = LENGTHOFARC(ArcPt, P1, BNeckPt)
		
		' The lower point is first set at the finished length, then replaced by its midpoint with
		' CbNeckPt. With BackFinLength 0 and CbNeckPt.Y 16 it ends at Y 8.
		CbWaistPt.X = CbNeckPt.X
		CbWaistPt.Y = BackFinLength
		LocateMid(CbNeckPt, CbWaistPt, CbWaistPt)
        gdpCbWaistPt.X = CbWaistPt.X
        gdpCbWaistPt.Y = CbWaistPt.Y

		LegLength = LINELENGTH(CbNeckPt, CbWaistPt)
		' QuarterPt lies a quarter of the way from the neck down to the lower point. InnerPt sits
		' 0.25 right of centre back at that height.
		Locate(CbNeckPt, CbWaistPt, LegLength / 4, QuarterPt)
		
		InnerPt.X = CbNeckPt.X + 0.25
		InnerPt.Y = QuarterPt.Y
		
		' P0 is midway between ArcPt and InnerPt. P2 is found Cwidth toward ArcPt and then
		' overwritten by LinePt with Cwidth and -gdRAngle; it is the petal tip where the two side
		' arcs meet.
		LocateMid(ArcPt, InnerPt, P0)
		
		Locate(P0, ArcPt, Cwidth, P2)
        LinePt(P0, P2, Cwidth, -gdRAngle, P2)
		
		AddArcBP(ArcPt, P1, BNeckPt)
		dpP1.X = CbWaistPt.X + 0.25
		dpP1.Y = CbWaistPt.Y + 0.25
		' This arc runs from the lower point up to InnerPt, so the petal opening continues down
		' centre back.
		AddArcBP(CbWaistPt, dpP1, InnerPt)
		dpP1.X = ArcPt.X + 1
		dpP1.Y = ArcPt.Y - 0.25
		AddArcBP(ArcPt, dpP1, P2)
		dpP1.X = InnerPt.X + 1
		dpP1.Y = InnerPt.Y - 0.25
		AddArcBP(InnerPt, dpP1, P2)
		
	End Sub
	
	'To draw back pointed neckline; Pass thru Bneck point
	'Layer # and layer color
	Friend Sub DrawBackPointedNeckline(ByVal BNeckPt As Point2d, ByVal iLayerNum As Integer, ByVal LayerColor As System.Drawing.Color)
		
        Dim tmppt1 As Point2d

        modLIBGlobals.gActiveCAD.SetLayer(-1, iLayerNum)
        modLIBGlobals.gActiveCAD.SetColor(-1, LayerColor)
		
		GetCbNeckPoint(CbNeckPt)
		GetExtensions(FExtension, BExtension)
		
        ' The apex is placed from the global gdpBNeckPt, 0.5 left of it plus BNeckWidth, and 1
        ' above the neck plus BNeckHeight. Two straight lines join it to the side neck point and
        ' to centre back.
        dpP1.X = gdpBNeckPt.X - 0.5 + udtSetting.BNeckWidth
        dpP1.Y = CbNeckPt.Y + 1 + udtSetting.BNeckHeight

		AddLineBP(BNeckPt, dpP1)
		tmppt1.X = CbNeckPt.X
        tmppt1.Y = CbNeckPt.Y

		AddLineBP(tmppt1, dpP1)
		
	End Sub
	
	'To draw back rounded-square neckline; Pass thru Bneck point and back finished length
	'Layer # and layer color
	Friend Sub DrawBackRoundedSquareNeckline(ByVal BNeckPt As Point2d, ByVal BackFinLength As Double, ByVal iLayerNum As Integer, ByVal LayerColor As System.Drawing.Color)
		
		Dim Cwidth As Double
		Dim middlept As Point2d
		
		Cwidth = 4 + udtSetting.BNeckWidth

        modLIBGlobals.gActiveCAD.SetLayer(-1, iLayerNum)
        modLIBGlobals.gActiveCAD.SetColor(-1, LayerColor)
		
		Select Case udtStyle.ULength
			Case 0, 1, 3
				BackFinLength = 0
		End Select
		
		GetCbNeckPoint(CbNeckPt)
		GetExtensions(FExtension, BExtension)
		
		CenterTop.X = CbNeckPt.X
        CenterTop.Y = CbNeckPt.Y - (udtSetting.ButtonWidth + 1)
		
		CbWaistPt.X = CbNeckPt.X
		
		If (udtStyle.ULength = 0) Or (udtStyle.ULength = 3) Then
            CbWaistPt.Y = CenterTop.Y - udtSetting.BNeckDepth
		Else
            CbWaistPt.Y = BackFinLength + (udtSetting.ButtonWidth + 1)
		End If
        gdpCbWaistPt.X = CbWaistPt.X
        gdpCbWaistPt.Y = CbWaistPt.Y

		LocateMid(CenterTop, CbWaistPt, middlept)
		
		P1.X = CbNeckPt.X + (Cwidth / 2)
		P1.Y = CenterTop.Y
		
		P2.X = CbNeckPt.X + (Cwidth / 2)
		P2.Y = CbWaistPt.Y
		
        dpP1.X = CbNeckPt.X + 0.5
		dpP1.Y = CbNeckPt.Y
		AddArcBP(CbNeckPt, dpP1, BNeckPt)
        gdBNeckLength = LENGTHOFARC(CbNeckPt, dpP1, BNeckPt)
		
		If udtStyle.BClosure = 0 Then
			AddLineBP(CbNeckPt, CenterTop)
		Else
			DrawCB(CbNeckPt, CenterTop)
		End If
		
		' The top corner is rounded: the top edge stops 1 short of P1 at dpP0, and an arc turns
		' down to P3, 1 below P1.
		dpP0.X = P1.X - 1
		dpP0.Y = P1.Y
		
		P3.X = P1.X
		P3.Y = P1.Y - 1
		
		AddLineBP(CenterTop, dpP0)
		dpP1.X = P3.X
		dpP1.Y = P3.Y + 0.25
		AddArcBP(dpP0, dpP1, P3)
		
		' The bottom corner mirrors the top one: dpP0 lies 1 left of P2 and dpP2 1 above it. The
		' vertical edge runs from P3 to dpP2.
		dpP0.X = P2.X - 1
		dpP0.Y = P2.Y
		dpP2.X = P2.X
		dpP2.Y = P2.Y + 1
		dpP1.X = dpP0.X + 0.25
		dpP1.Y = dpP0.Y
		AddArcBP(dpP0, dpP1, dpP2)
		AddLineBP(P3, dpP2)
		
		AddLineBP(CbWaistPt, dpP0)

		Select Case udtStyle.BClosure
			Case 1, 3
				DrawBackDiamondNeckButtonExtension(CbNeckPt)
			Case Else
				'No back closure
		End Select
		
	End Sub
	
	'To draw back scalloped neckline; Pass thru Bneck point
	'Layer # and layer color
	Friend Sub DrawBackScallopedNeckline(ByVal BNeckPt As Point2d, ByVal iLayerNum As Integer, ByVal LayerColor As System.Drawing.Color)
		
		Dim Arcwidth As Double
        Dim P3 As Point2d
        Dim P4 As Point2d
		
		Arcwidth = 0.25
        modLIBGlobals.gActiveCAD.SetLayer(-1, iLayerNum)
        modLIBGlobals.gActiveCAD.SetColor(-1, LayerColor)
		GetCbNeckPoint(CbNeckPt)
		
		' The straight neck line is divided into thirds. P4 lies one third from centre back and P3
		' one third from BNeckPt; a length of 6 gives segments 2 long.
		LegLength = LINELENGTH(CbNeckPt, BNeckPt)
		
		Locate(CbNeckPt, BNeckPt, LegLength / 3, P4)
		Locate(BNeckPt, CbNeckPt, LegLength / 3, P3)
		' Each scallop's middle point starts Arcwidth along its segment and is then moved Arcwidth
		' by LinePt at gdRAngle, pushing it off the line.
		Locate(CbNeckPt, P4, Arcwidth, P0)
		Locate(P4, P3, Arcwidth, P1)
		Locate(P3, BNeckPt, Arcwidth, P2)
        LinePt(P0, CbNeckPt, Arcwidth, gdRAngle, P0)
        LinePt(P1, P4, Arcwidth, gdRAngle, P1)
        LinePt(P2, P3, Arcwidth, gdRAngle, P2)

		AddArcBP(CbNeckPt, P0, P4)
		AddArcBP(P4, P1, P3)
		' The last scallop is given BNeckPt first, so it runs from the side neck point to P3.
		AddArcBP(BNeckPt, P2, P3)
		
	End Sub
	
	'To draw back star-shaped neckline; Pass thru Bneck point
	'Layer # and layer color
	Friend Sub DrawBackStarNeckline(ByVal BNeckPt As Point2d, ByVal iLayerNum As Integer, ByVal LayerColor As System.Drawing.Color)
		
        Dim PTA As Point2d
		Dim PTB As Point2d
        Dim xtraArc As Double

		' PTA and PTB sit half of BNeckDepth in from each end of the neck line. BNeckDepth 4 puts
		' them 2 in.
		xtraArc = udtSetting.BNeckDepth / 2
		modLIBGlobals.gActiveCAD.SetLayer(-1, iLayerNum)
		modLIBGlobals.gActiveCAD.SetColor(-1, LayerColor)
		GetExtensions(FExtension, BExtension)
		GetCbNeckPoint(CbNeckPt)

        Locate(BNeckPt, CbNeckPt, xtraArc, PTA)
        Locate(CbNeckPt, BNeckPt, xtraArc, PTB)

        ' The spike P1 starts from the midpoint of PTA and PTB, moves half-depth toward PTA, and
        ' is then reset by LinePt with -gdRAngle. Two lines meet there.
        LocateMid(PTA, PTB, P0)
        Locate(P0, PTA, xtraArc, P1)
        LinePt(P0, P1, xtraArc, -gdRAngle, P1)

        AddLineBP(PTA, P1)
        AddLineBP(P1, PTB)
        AddLineBP(BNeckPt, PTA)
        AddLineBP(CbNeckPt, PTB)
		
	End Sub
	
	'To draw back sweetheart-shaped neckline; Pass thru Bneck point
	'Layer # and layer color
	Friend Sub DrawBackSweetheartNeckline(ByVal BNeckPt As Point2d, ByVal iLayerNum As Integer, ByVal LayerColor As System.Drawing.Color)
		
		modLIBGlobals.gActiveCAD.SetLayer(-1, iLayerNum)
		modLIBGlobals.gActiveCAD.SetColor(-1, LayerColor)
		
		GetCbNeckPoint(CbNeckPt)
		
		' Unlike DrawBackPointedNeckline, the apex is taken from the BNeckPt argument rather than
		' the global gdpBNeckPt.
		dpP1.X = BNeckPt.X - 0.5 + udtSetting.BNeckWidth
		dpP1.Y = CbNeckPt.Y + 1 + udtSetting.BNeckHeight

		AddLineBP(BNeckPt, dpP1)
		
		dpP0.X = CbNeckPt.X + 0.25
		dpP0.Y = CbNeckPt.Y + 0.25
		' The centre side is an arc from CbNeckPt, through a point 0.25 up and right, to the apex.
		AddArcBP(CbNeckPt, dpP0, dpP1)
		
	End Sub
	
	'To draw back teardrop-shaped neckline; Pass thru Bneck point and back finished length
	'Layer # and layer color
	Friend Sub DrawBackTeardropNeckline(ByVal BNeckPt As Point2d, ByVal BackFinLength As Double, ByVal iLayerNum As Integer, ByVal LayerColor As System.Drawing.Color)
		
		Dim Cwidth As Double
		Dim middlept As Point2d
		
		Cwidth = 3
        modLIBGlobals.gActiveCAD.SetLayer(-1, iLayerNum)
        modLIBGlobals.gActiveCAD.SetColor(-1, LayerColor)
		
		Select Case udtStyle.ULength
			Case 0, 1, 3
				BackFinLength = 0
		End Select
		
		GetCbNeckPoint(CbNeckPt)
		GetExtensions(FExtension, BExtension)
		
        CenterTop.X = CbNeckPt.X
        CenterTop.Y = CbNeckPt.Y - (udtSetting.ButtonWidth + 1)

		CbWaistPt.X = CbNeckPt.X

		If (udtStyle.ULength = 0) Or (udtStyle.ULength = 3) Then
            CbWaistPt.Y = CenterTop.Y - udtSetting.BNeckDepth
		Else
            CbWaistPt.Y = BackFinLength + (udtSetting.ButtonWidth + 1)
		End If
        gdpCbWaistPt.X = CbWaistPt.X
        gdpCbWaistPt.Y = CbWaistPt.Y

		LocateMid(CenterTop, CbWaistPt, middlept)

		dpP1.X = CbNeckPt.X + 0.5
        dpP1.Y = CbNeckPt.Y
        AddArcBP(CbNeckPt, dpP1, BNeckPt)
		gdBNeckLength = LENGTHOFARC(CbNeckPt, dpP1, BNeckPt)
		
		If udtStyle.BClosure = 0 Then
			AddLineBP(CbNeckPt, CenterTop)
		Else
			DrawCB(CbNeckPt, CenterTop)
		End If
		
		' The straight side goes from CenterTop to P2, 3 right at the middle height. The arc from
		' the lower point, through a point 0.25 right of it, rounds off the drop.
		P2.X = CbNeckPt.X + Cwidth
		P2.Y = middlept.Y
		
		AddLineBP(CenterTop, P2)
		
		P1.X = CbWaistPt.X + 0.25
		P1.Y = CbWaistPt.Y
		AddArcBP(CbWaistPt, P1, P2)

		Select Case udtStyle.BClosure
			Case 1, 3
				DrawBackDiamondNeckButtonExtension(CbNeckPt)
			Case Else
				'No back closure
		End Select
		
	End Sub
	
	'To draw back triangle-shaped neckline; Pass thru Bneck point and back finished length
	'Layer # and layer color
	Friend Sub DrawBackTriangleNeckline(ByVal BNeckPt As Point2d, ByVal BackFinLength As Double, ByVal iLayerNum As Integer, ByVal LayerColor As System.Drawing.Color)
		
        Dim Cwidth As Double
		
        Cwidth = 4 + udtSetting.BNeckWidth

        modLIBGlobals.gActiveCAD.SetLayer(-1, iLayerNum)
        modLIBGlobals.gActiveCAD.SetColor(-1, LayerColor)
		
		GetExtensions(FExtension, BExtension)
		GetCbNeckPoint(CbNeckPt)
		
		Select Case udtStyle.ULength
			Case 0, 1, 3
				BackFinLength = 0
		End Select
		
		CenterTop.X = CbNeckPt.X
        CenterTop.Y = CbNeckPt.Y - (udtSetting.ButtonWidth + 1)
		
		CbWaistPt.X = CbNeckPt.X
		
		If (udtStyle.ULength = 0) Or (udtStyle.ULength = 3) Then
            CbWaistPt.Y = CenterTop.Y - udtSetting.BNeckDepth
		Else
            CbWaistPt.Y = BackFinLength + (udtSetting.ButtonWidth + 1)
		End If
        gdpCbWaistPt.X = CbWaistPt.X
        gdpCbWaistPt.Y = CbWaistPt.Y

		dpP1.X = CbNeckPt.X + 0.5
		dpP1.Y = CbNeckPt.Y
		
		AddArcBP(CbNeckPt, dpP1, BNeckPt)
		gdBNeckLength = LENGTHOFARC(CbNeckPt, dpP1, BNeckPt)
		
		If udtStyle.BClosure = 0 Then
			AddLineBP(CbNeckPt, CenterTop)
		Else
			DrawCB(CbNeckPt, CenterTop)
		End If

		' P1 sits at the lower point's height, so the wide edge is at the bottom, the reverse of
		' DrawBackInvertedTriangleNeckline.
		P1.X = CbNeckPt.X + Cwidth
		P1.Y = CbWaistPt.Y
		
		AddLineBP(CenterTop, P1)
		AddLineBP(CbWaistPt, P1)

		Select Case udtStyle.BClosure
			Case 1, 3
				DrawBackDiamondNeckButtonExtension(CbNeckPt)
			Case Else
				'No back closure
		End Select
		
	End Sub
	
	'To draw back wide-diamond neckline; Pass thru back finished length
	'Layer # and layer color
    Friend Sub DrawBackWideDiamondNeckline(ByVal BackFinLength As Double, ByVal iLayerNum As Integer, ByVal LayerColor As System.Drawing.Color)
		
		Dim Cwidth As Double
		Dim midpt As Point2d
		
		Cwidth = 4 + udtSetting.BNeckWidth
        modLIBGlobals.gActiveCAD.SetLayer(-1, iLayerNum)
        modLIBGlobals.gActiveCAD.SetColor(-1, LayerColor)
		
		Select Case udtStyle.ULength
			Case 0, 1, 3
				BackFinLength = 0
		End Select
		
		GetCbNeckPoint(CbNeckPt)
		
        ' CenterBottom's X comes from gdBodyWidth and NeckWidth rather than from centre back. Body
        ' width 10 and NeckWidth 3 give -6.5. Its Y is the raised finished length.
        CenterBottom.X = -(gdBodyWidth - udtSetting.NeckWidth - 0.5)
        CenterBottom.Y = BackFinLength + (udtSetting.ButtonWidth + 1)

		CbWaistPt.X = CbNeckPt.X
        CbWaistPt.Y = BackFinLength + (udtSetting.ButtonWidth + 1)
		
		' The outer vertex is the midpoint of CbNeckPt and CenterBottom pushed Cwidth right. The
		' outline runs from the global gdpBNeckPt through it to CenterBottom, then across to
		' centre back.
		LocateMid(CbNeckPt, CenterBottom, midpt)
		midpt.X = midpt.X + Cwidth
        gdpCbWaistPt.X = CbWaistPt.X
        gdpCbWaistPt.Y = CbWaistPt.Y

		AddLineBP(gdpBNeckPt, midpt)
		AddLineBP(midpt, CenterBottom)
		AddLineBP(CenterBottom, CbWaistPt)
		
	End Sub
	
	'To draw Wide V Back Style; Pass thru back finished length
	'Layer # and layer color
	Friend Sub DrawWideVeeBackStyle(ByVal BackFinLength As Double, ByVal iLayerNum As Integer, ByVal LayerColor As System.Drawing.Color)
		

		modLIBGlobals.gActiveCAD.SetLayer(-1, iLayerNum)
		modLIBGlobals.gActiveCAD.SetColor(-1, LayerColor)

		Select Case udtStyle.ULength
			Case 0, 1, 3
				BackFinLength = 0
		End Select
		
        ' CenterBottom uses the same formula as in DrawBackWideDiamondNeckline, so the two styles
        ' share a lower corner.
        CenterBottom.X = -(gdBodyWidth - udtSetting.NeckWidth - 0.5)
        CenterBottom.Y = BackFinLength + (udtSetting.ButtonWidth + 1)
		
		' CbNeckPt is not refreshed in this sub, so the X used here is whatever the last sub to
		' set the field left behind, including the 1-unit shift from DrawBackKnottedNeckline.
		CbWaistPt.X = CbNeckPt.X
		CbWaistPt.Y = BackFinLength + (udtSetting.ButtonWidth + 1)
        gdpCbWaistPt.X = CbWaistPt.X
        gdpCbWaistPt.Y = CbWaistPt.Y

		AddLineBP(gdpBNeckPt, CenterBottom)
		AddLineBP(CenterBottom, CbWaistPt)
		
	End Sub
End Module
