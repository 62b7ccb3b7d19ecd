' Holds working state shared across this partial module: lengths, measurements and points declared
' at module scope, so every part of the module can set them and later read them, and values
' persist between calls rather than being passed as arguments.
Imports PLUSManaged
Imports System.Data.SqlServerCe
Imports System.Math
Imports DevExpress.XtraEditors
Imports DevExpress.XtraRichEdit.API.Native
Imports DevExpress.Utils


Partial Module modSheathWaistDarts

    ''' <summary>
    ''' Dim at module level is private to the module but visible in every file of the partial
    ''' module; these Doubles start at zero until assigned.
    ''' </summary>
    Dim FrontFinLength As Double
    Dim BackFinLength As Double
    Dim SideFrontFinLength As Double
    Dim SideBackFinLength As Double


    Dim FSideHem As Point2d
    Dim BSideHem As Point2d
    Dim CbHem As Point2d
    Dim CfHem As Point2d
    Dim FSideWaist As Point2d
    Dim FSideHip As Point2d
    Dim dpP0 As Point2d
    Dim dpP1 As Point2d
    Dim dpP2 As Point2d
    Dim FWaist As Double
    Dim BWaist As Double
    Dim FHip As Double
    Dim BHip As Double
    Dim BustAdj As Double
    Dim LegLength As Double
    Dim FWDart As Double
    Dim BWDart As Double
    ''' <summary>
    ''' No point here gets a value in its declaration, so any code that reads one relies on other
    ''' code having set it first.
    ''' </summary>
    Dim Int2 As Point2d
    Dim Int3 As Point2d
    Dim Int4 As Point2d
    Dim WaistLeftDart As Point2d
    Dim WaistRightDart As Point2d
    Dim WaistDartCenter As Point2d
    Dim FDartPt As Point2d
    Dim BDartPt As Point2d
    Dim FLDartPoint As Point2d
    Dim FUDartPoint As Point2d
    Dim BLDartPoint As Point2d
    Dim BUDartPoint As Point2d
    Dim P0 As Point2d
    Dim P1 As Point2d
    Dim P2 As Point2d
    Dim P3 As Point2d
    Dim P4 As Point2d
    Dim P5 As Point2d
    Dim P6 As Point2d
    Dim P7 As Point2d

End Module
