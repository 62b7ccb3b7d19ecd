' DrawToddlerPockets of modToddlerPatterns.vb (005's pocket dispatcher, DrawPocket in modPatterns.components.vb, calls
' it): moved here as it stands, so 007 links it without the toddler garments, collars and sleeves, whose children's
' pieces 007 does not compile. 004 and 013, which link modToddlerPatterns.vb, call it nowhere.

Partial Module modToddlerPatterns
    ''' <summary>
    ''' Draws up to four upper pockets (slots 1-4) and four flaps (slots 5-8), then the lower
    ''' pocket. Symbols are spaced out afterwards so they do not overlap.
    ''' </summary>
    Friend Sub DrawToddlerPockets()
        ' This routine builds the toddlers pockets based on the pocket name text
        Dim i As Int32
        Dim sTemp As String = ""
        Dim dScale As Double

        gActiveCAD.Visible = False
        gActiveCAD.ClearDrawing()

        ' Clear control points for the 4 potential pockets
        For i = 1 To 4
            Select Case i
                Case 1
                    sTemp = udtStyleText.Pocket1
                Case 2
                    sTemp = udtStyleText.Pocket2
                Case 3
                    sTemp = udtStyleText.Pocket3
                Case 4
                    sTemp = udtStyleText.Pocket4
            End Select
            ' "No Pocket" marks an empty upper slot, so it is skipped before its size combo is
            ' read.
            If sTemp <> "No Pocket" Then
                ' Get the current sizes from EXG, the best source after the ICAD
                udtSetting.UPocketHeight = CDbl(cmbPocketHeight(i).Text) / udtGlobal.dUnits
                udtSetting.UPocketWidth = CDbl(cmbPocketWidth(i).Text) / udtGlobal.dUnits

                ' These shared size settings are overwritten for every slot, so each pocket
                ' routine works from its own slot's values. An unlisted name draws nothing for
                ' that slot.
                Select Case sTemp
                    Case "Accordion" : Call AccordionPocket(i)
                    Case "Angled" : Call AngledPocket(i)
                    Case "Banded" : Call BandedPocket(i)
                    Case "Baseball" : Call BaseballPocket(i)
                    Case "Bellows" : Call BellowsPocket(i)
                    Case "Box" : Call BoxPocket(i)
                    Case "Cargo" : Call UpperCargoPocket(i)
                    Case "Chevron" : Call ChevronPocket(i)
                    Case "Diamond" : Call DiamondPocket(i)
                    Case "Gathered" : Call GatheredBandPocket(i)
                    Case "Gusset" : Call GussetPatchPocket(i)
                    Case "Hoodie" : Call HoodiePocket(i)
                    ' Indian pockets draw nothing here.
                    Case "Indian"
                        ' The hem style and pocket shapes are saved and retrieved from conpocket
                    Case "Jeans" : Call JeansPatchPocket(i)
                    Case "Patch" : Call PatchPocket(i)
                    Case "Pleated Horizontal" : Call PleatedHorizontalPocket(i)
                    Case "Pleated Vertical" : Call PleatedVerticalPocket(i)
                    Case "Pointed" : Call PointedPocket(i)
                    Case "Round" : Call RoundPocket(i)
                    Case "Scalloped" : Call ScallopedPocket(i)
                    Case "Tab" : Call TabPocket(i)
                    Case "Tucked" : Call BandedTuckedPocket(i)
                    Case "Tulip" : Call TulipPocket(i)
                    Case "Vee Patch" : Call VeePatchPocket(i)
                    Case "Zip Patch" : Call ZipPatchPocket(i)
                End Select
            End If
        Next i

        ' Now do the same for the lower pockets
        For i = 5 To 8
            Select Case i
                Case 5
                    sTemp = udtStyleText.Pocket5
                Case 6
                    sTemp = udtStyleText.Pocket6
                Case 7
                    sTemp = udtStyleText.Pocket7
                Case 8
                    sTemp = udtStyleText.Pocket8
            End Select
            ' Flap slots use "No Flap", not "No Pocket", as the empty marker.
            If sTemp <> "No Flap" Then
                ' Get the current sizes from EXG, the best source after the ICAD
                udtSetting.UPocketHeight = CDbl(cmbPocketHeight(i).Text) / udtGlobal.dUnits
                udtSetting.UPocketWidth = CDbl(cmbPocketWidth(i).Text) / udtGlobal.dUnits

                Select Case sTemp
                    Case "Rectangle" : Call RectangleFlap(i)
                    Case "Triangle" : Call TriangleFlap(i)
                    Case "Chevron" : Call ChevronFlap(i)
                        ' Case "Pleated" - rectangle flap with one or two pleates
                    Case "Pleated" : Call PleatedFlap(i)
                    Case "Angled" : Call SlantFlap(i)
                    Case "Tucked" : Call TuckedFlap(i)
                    Case "Bellows" : Call BellowsFlap(i)
                    Case "Round" : Call RoundFlap(i)
                    Case "Tulip" : Call TulipFlap(i)
                    Case "Scalloped" : Call ScallopedFlap(i)
                    Case "Pointed" : Call PointedFlap(i)
                    Case "Diamond" : Call DiamondFlap(i)
                    Case "Tab" : Call TabFlap(i)
                End Select
            End If
        Next i

        ' With interface style 1, the lower pocket height and width are reset to defaults for the
        ' lower pocket style before it is drawn.
        If udtGlobal.InterfaceStyle = 1 Then Call GetDefaultPocketSizes(udtStyleText.LPocket, udtSetting.LPocketHeight, udtSetting.LPocketWidth)

        ' Now start the inseam pocket at the top of the inseam line calculated above
        Select Case udtStyle.LPocket
            Case cLPZip
                Call ZipPouchPocket()

            Case cLPWelt
                Call WeltPocket()

            Case cLPSlash
                Call SlashPocket()

            Case cLPInseam
                Select Case udtStyleText.UStyle
                    Case "Skirt"
                        Call InseamPocket()

                    Case "One Piece Dress", "Two Piece Dress", "Empire Waist Dress", "Drop Waist Dress", "Jumper", "Jumpsuit", "Playsuit", "Overalls", "Sweat Pants", "Sundress", "Princess", "Yoked Dress",
                        "Classic Pants", "Jeans", "Panel Pants", "Skort"
                        Call InseamPocket()

                    Case Else
                        ' Uses the upper inseam pocket when the finished length is within 1 of the
                        ' hip depth. For example, with hip depth 10, length 11 gives an upper
                        ' pocket and 11.5 gives a regular one.
                        If udtSetting.FinLength <= (udtSetting.HipDepth + 1) Then ' If top of pocket is close to ip line, move up
                            Call UpperInseamPocket()
                        Else
                            Call InseamPocket()
                        End If

                End Select

            Case cLPHip
                Call FrontHipPocket()

            ' Lower pocket types 5, 6, 7 and 9 all draw the same pocket bag.
            Case 5, 6, 7, 9
                Call ToddlersPocketBag()

        End Select

        ' The non-overlap pass starts from scale 1. It is skipped when nothing was drawn.
        dScale = 1
        Call CreateBlocks(gActiveCAD)
        ' Let ICAD adjust the scale of the symbols to insure no overlaps-zoom
        If gActiveCAD.IsDrawingEmpty = False Then gActiveCAD.NonOverlapSymbols(dScale)

        ' ******* Reveal *******
        If (udtGlobal.InterfaceStyle = icOptionICAD) Or (gbReleaseMode = False) Then gActiveCAD.Visible = True
    End Sub

End Module
