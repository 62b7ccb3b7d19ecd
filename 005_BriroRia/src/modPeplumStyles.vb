' Declares private module-level state (doubles, a Boolean and modStructures.Point2d values) that
' any procedure inside this module can share, hidden from other modules.
Option Strict Off
Option Explicit On

Module modPeplumStyles
	
	Private bReturnVal As Boolean
	''' <summary>
	''' In VB.NET every name in a comma list before one As clause takes that type, so all four here
	''' are Double and start at 0.
	''' </summary>
	Private FCwd, BCwd, FDart, BDart As Double
	Private CfWaistPt, CbWaistPt As modStructures.Point2d
	Private FWaistLen, BWaistLen As Double
	Private FSideHem, BSideHem, CbHem, CfHem, FSideHip, BSideHip, FSideHip1, BSideHip1 As modStructures.Point2d
	Private FrontFinLength, BackFinLength, SideFrontFinLength, SideBackFinLength As Double
	Private WaistLeftDart, WaistRightDart As modStructures.Point2d
	Private BChest As Double
	Private BSideWaist, dpP0, dpP1, dpP2, dpP3 As modStructures.Point2d
	Private FChest, FWaist As Double
	Private FSideWaist, FUDartPoint As modStructures.Point2d
	Private LegLength As Double
	Private Int1, P0, P1, P2 As modStructures.Point2d
	Private FHip, BHip, dAngle, BWaist, HemAllowance, FExtension, BExtension, BWDart As Double
	
End Module
