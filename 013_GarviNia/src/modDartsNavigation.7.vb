Imports CADEngineCameo.PatternMaking

Imports DevExpressSettings
Imports CamerasAbstract
Imports CameoPreferencesAbstract
Imports CameoMeasurementsAbstract
Imports GarviNia.My.Resources

Imports CADEngineCameo

Imports DevExpress.XtraBars
Imports DevExpress.XtraEditors
Imports DevExpress.Utils
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraPrinting
Imports DevExpress.XtraRichEdit.Utils
Imports DevExpress.XtraRichEdit.Model
Imports DevExpress.XtraRichEdit.Commands
Imports DevExpress.XtraRichEdit.Commands.IndentAndSpacing
Imports DevExpress.XtraRichEdit.Bookmarks
Imports System.Runtime.InteropServices
Partial Module modDartsNavigation
    Friend Sub EnableFrontTorsoDartsByStyle()
        '---------------------------------------------------------
        'PURPOSE: Disable Front Darts according to current style
        'INPUT: 
        'RETURNS:
        'MODIFIED: 11/12/07
        '---------------------------------------------------------

        '09/06/07 RemoveStyle messes up the count of Garments Array Index
        '        Therefore RemoveStyle should not be used in this module.

        Select Case udtStyleText.UStyle

            ' A style name that matches none of these strings falls through to the udtStyle checks
            ' in Case Else.
            Case "Straight Arm", "Yoked Swing", "Swing", "Tent", "Crop Top", "Cropped", "Casual", "Casual Shirt", "Tank", "Trench Coat", "Kimono Robe", "Oversized Shirt", _
                 "Caftan", "Bolero Vest", "Tie Front", "Waistband", "Bib Top", "Box", _
                 "Cape", "Peasant", "Oversized", "Panel", "Jeans", "Belted", "Pleated", _
                 "Bolero", "Shrug", "Overalls", "Coveralls", "Hoodie", _
                 "Asymmetrical", "Hooded Wrap", "Capelet", "Swing Cape", "Motorcycle", "Layered Cape", "Crossover Wrap", "Poncho", "Deco Cape", "Pleated Capelet", "Petal Capelet", "Wench Cape", "Evening Cloak", _
                 "Chemise", "Bustier", "Bias Cut Slip", "Empire Sundress", "Camisole", "Empire Peasant", "Slant Seam"
                EnableFrontTorsoDarts(False, 0) 'No front torso darts to set

                'Strapless styles
                '----------------
            Case "Strapless"
                EnableFrontTorsoDarts(True, 1) 'Show to set 1 front torso dart

                'Jackets/Coats
                '--------------
            Case "Blazer", "Victorian", "Classic Vest", "Pinafore Vest"
                ' These styles are turned off but with a count of 1, unlike the zero passed for
                ' the list above.
                EnableFrontTorsoDarts(False, 1)

            Case Else
                If udtStyle.FDarts = 11 Or _
                   udtStyle.FDarts = 13 Or _
                   udtStyle.FDarts = 14 Or _
                   udtStyle.FDarts = 15 Or _
                   udtStyle.ULength = 3 Or _
                   udtStyle.ULength = 2 Then
                    ' The style's own count is still passed even though the controls are turned
                    ' off.
                    EnableFrontTorsoDarts(False, udtStyle.NumFTorsoDarts)

                Else
                    'Front torso darts need to be set
                    EnableFrontTorsoDarts(True, udtStyle.NumFTorsoDarts)
                End If
        End Select

    End Sub
    Friend Sub EnableBackTorsoDartsByStyle()
        '---------------------------------------------------------
        'PURPOSE: Disable Back Darts according to current style
        'INPUT: 
        'RETURNS:
        'MODIFIED: 11/12/07
        '---------------------------------------------------------

        '09/06/07 RemoveStyle messes up the count of Garments Array Index
        '        Therefore RemoveStyle should not be used in this module.

        Select Case udtStyleText.UStyle

            ' This is the same list as in EnableFrontTorsoDartsByStyle, so a style added to one
            ' should be checked against the other.
            Case "Straight Arm", "Yoked Swing", "Swing", "Tent", "Crop Top", "Cropped", "Casual", "Casual Shirt", "Tank", "Trench Coat", "Kimono Robe", "Oversized Shirt", _
                 "Caftan", "Bolero Vest", "Tie Front", "Waistband", "Bib Top", "Box", _
                 "Cape", "Peasant", "Oversized", "Panel", "Jeans", "Belted", "Pleated", _
                 "Bolero", "Shrug", "Overalls", "Coveralls", "Hoodie", _
                 "Asymmetrical", "Hooded Wrap", "Capelet", "Swing Cape", "Motorcycle", "Layered Cape", "Crossover Wrap", "Poncho", "Deco Cape", "Pleated Capelet", "Petal Capelet", "Wench Cape", "Evening Cloak", _
                 "Chemise", "Bustier", "Bias Cut Slip", "Empire Sundress", "Camisole", "Empire Peasant", "Slant Seam"
                EnableBackTorsoDarts(False, 0)
                'No back torso darts to set

                cmbBTorsoDartPosition.Enabled = False

                'Strapless styles
            Case "Strapless"
                EnableBackTorsoDarts(True, 1) 'Show to set 1 back torso dart

                'Jackets/Coats
            Case "Blazer", "Victorian", "Classic Vest", "Pinafore Vest"
                EnableBackTorsoDarts(False, 1)
                '1 back torso dart - always Vertical (position = 0)

                cmbBTorsoDartPosition.Enabled = False

            Case Else

                ' This test is narrower than the front one: only FDarts 11 counts here, and BDarts
                ' 8 also turns the controls off.
                If udtStyle.FDarts = 11 Or _
                   udtStyle.ULength = 3 Or udtStyle.ULength = 2 Or udtStyle.BDarts = 8 Then
                    EnableBackTorsoDarts(False, udtStyle.NumBTorsoDarts) 'No back torso darts to set

                Else
                    'Back torso darts need to be set
                    EnableBackTorsoDarts(True, udtStyle.NumBTorsoDarts)

                End If
        End Select

        ' This runs after the style Select, so these back neckline values override any back dart
        ' setting made above, including the Strapless and Case Else results.
        Select Case udtStyle.BNeckline
            Case 25, 26, 28, 35, 46
                EnableBackTorsoDarts(False, 0) 'No back torso darts to set
                cmbBTorsoDartPosition.Enabled = False
        End Select

    End Sub
    Friend Sub SetFrontTorsoDarts()
        '---------------------------------------------------------
        'PURPOSE: Set Front Darts
        '        1. Set Front Waist Darts according to style
        '        2. Disable Front Waist Pleats when there are too few Front Torso Darts
        'INPUT: 
        'RETURNS:
        'MODIFIED: 11/12/07 11/11/08
        '---------------------------------------------------------
        '11/11/08 Disable FWaistPleats when NumFTorsoDarts < 1

        Select Case giGarmentType
            Case 3, 5
                'Number of Front Waist Darts equal to number of Front Torso Darts
                Select Case udtStyle.ULength
                    ' For any other length, NumFWaistDarts is left unchanged rather than copied
                    ' from the torso count.
                    Case 0, 3, 4
                        udtStyle.NumFWaistDarts = udtStyle.NumFTorsoDarts
                    Case Else

                End Select

                If udtStyle.WaistFit = 2 Then
                    'Number of Front Waist Darts equal to number of Front Torso Darts
                    If udtStyle.NumFTorsoDarts = 0 Then
                        udtStyle.NumFWaistDarts = 0
                    End If
                    ' The button array is indexed by the waist dart count, so NumFWaistDarts must
                    ' stay within its bounds. When ULength is not 0, 3 or 4, the count used here
                    ' is whatever it held before this call.
                    FWaistDartBtns(udtStyle.NumFWaistDarts).Checked = True
                End If

            Case Else
                ' All other garment types copy the torso count every time, with no length or fit
                ' check.
                udtStyle.NumFWaistDarts = udtStyle.NumFTorsoDarts
        End Select

        Select Case udtStyle.FDarts

            ' This clears the pleats even while a style is loading, unlike the branches below.
            Case 13 'No darts 

                udtStyle.FWaistPleats = False
                chkFWaistPleats.Enabled = False
                chkFWaistPleats.Checked = False

            Case 8, 9, 12

                ' These FDarts values need at least two torso darts to allow pleats, where the
                ' other values need only one.
                If udtStyle.NumFTorsoDarts > 1 Then
                    chkFWaistPleats.Enabled = True

                Else
                    ' While gbLoadStyle is set, a dart count that is too low leaves the stored
                    ' pleat choice and the checkbox untouched.
                    If Not gbLoadStyle Then
                        udtStyle.FWaistPleats = False
                        chkFWaistPleats.Enabled = False
                        chkFWaistPleats.Checked = False
                    End If
                End If

            Case Else

                If udtStyle.NumFTorsoDarts > 0 Then
                    chkFWaistPleats.Enabled = True

                Else
                    If Not gbLoadStyle Then
                        udtStyle.FWaistPleats = False
                        chkFWaistPleats.Enabled = False
                        chkFWaistPleats.Checked = False
                    End If
                End If

        End Select

    End Sub

End Module
