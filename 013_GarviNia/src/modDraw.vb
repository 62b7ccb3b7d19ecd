' ********************************************************************************************
'     Module:		modDraw
'
'     Description:	This module in the main drawing module with routines for all main forms.
'
'     Classes:	None.
'
'     Created:	1-28-02
'
'     Modification History:
' 
' ********************************************************************************************
Imports CADEngine.NET
''' <summary>
''' Shared routines that drive pattern drafting. They pick the garment form to show, reset knit
''' measurements from the measurement chart, and redraw the current garment piece by dispatching on
''' giGarmentType and giComponentFlag. Other routines count and scan the patterns on the print
''' form's CAD control, set a hip-based flare angle, and decide whether sleeve calculations are
''' needed. All of them work through module-level globals such as udtMeas, udtSetting, udtStyle,
''' gsFormFlag and gActiveCAD rather than parameters. The two update routines share one retry
''' scheme: draw the body, call CalcArmhole, and while it reports a problem raise Armdrop by 0.125
''' and redraw, stopping once Armdrop passes 4.
''' </summary>
Module modDraw

    ' ********************************************************************************************
    '     ROUTINE:	CreateStyle
    '
    '     Description:	Resets the initial measurements, closes the current form and shows
    '           the form for the selected garment type.
    '
    '     Parameters:	None.
    '
    '     Returns:	None.
    '
    '     Created: 1-29-02
    '
    '     Modification History:
    ' ********************************************************************************************
    Friend Sub CreateStyle()

        'If in measurement form, do not reset measurements
        If (gsFormFlag <> "frmPrint") And (gsFormFlag <> "frmSave") Then
            ' Measurements are reset for every origin form except the print and save forms, so
            ' coming back from either of those keeps the values already entered, including when
            ' the origin is the measurement form.
            SetInitialMeasurements()
        End If

        'remove previous form
        Select Case gsFormFlag
            ' gsFormFlag still names the form being left at this point, because it is only
            ' overwritten further down. Any value not listed here, such as a garment form, is not
            ' disposed.
            Case "frmMeasure"
                frmMeasure.Dispose()
            Case "frmPrint"
                frmPrint.Dispose()
            Case "frmSave"
                frmSave.Dispose()
            Case "frmWelcome"
                frmWelcome.Dispose()
        End Select

        ' UnloadForms runs only when no previous form has been recorded; a non-empty
        ' gsPrevFormLoadedFlag skips it.
        If gsPrevFormLoadedFlag = String.Empty Then UnloadForms()

        ' After a save, the remembered form is replaced by the name from
        ' GetFormNameForCreateStyle, so the save form itself is never kept as the form to return
        ' to.
        If gsPrevFormLoadedFlag = "frmSave" Then gsPrevFormLoadedFlag = GetFormNameForCreateStyle()

        'Shows initial form as frmWelcome if no form was previously opened.
        'This only occurs if the program was closed from the startup form.
        Select Case gsFormFlag
            ' Garment form names fall through this empty branch unchanged, so "frmPants" stays
            ' "frmPants". Any other value, for example "frmMeasure" or an empty string, becomes
            ' "frmWelcome" in the Case Else below.
            Case "frmSlopers", "frmBlouses", "frmDresses", "frmJackets", _
                    "frmJumpsuits", "frmPants", "frmSheaths", "frmSkirts", "frmAccessories"

            Case Else
                gsFormFlag = "frmWelcome"
        End Select

        ' ShowForm must run last because it relies on gsFormFlag having its final value from the
        ' Select above.
        ShowForm()

    End Sub

    
    ' ********************************************************************************************
    '     ROUTINE:	DrawWomenKnits
    '
    '     Description:	Resets default width settings according to stretch type.
    '
    '     Parameters:	None.
    '
    '     Returns:	None.
    '
    '     Created:  03-05-02                     
    '
    '     Modification History:
    '     09-17-03  Added FSLOPE left over from default changes
    '               when designing slopers.
    '     09-13-04	Added shoulder length calculations.
    ' ********************************************************************************************
    Friend Sub DrawWomenKnits()

        ' The chart reload has to come first because every line below derives Cf, the slopes or
        ' the widths from the freshly loaded Cb, BWidth and NeckCir; running it afterwards would
        ' wipe these adjustments.
        LoadMeasurementChart() 'Reset defaults based on Measurement Chart
        ' A positive StretchType takes the fixed-formula path. Zero or a negative value takes the
        ' default-and-clamp path in the Else branch.
        If udtSetting.StretchType > 0 Then
            'if design has style override for stretch greater than factory measurement
            udtMeas.Cf = udtMeas.Cb - 2
            ' Both slopes become Cb + 0.5 regardless of their chart values. For example, Cb = 14
            ' gives Cf = 12 and BSlope = FSlope = 14.5.
            udtMeas.BSlope = udtMeas.Cb + 0.5
            udtMeas.FSlope = udtMeas.BSlope
            udtMeas.FWidth = udtMeas.BWidth
            ' Shoulder length is half of what remains of the front width after subtracting the
            ' neck diameter (circumference divided by pi), less 0.625. For example, FWidth 14 and
            ' NeckCir 15 give 15 / 3.14159 ≈ 4.775, then (14 − 4.775) / 2 ≈ 4.613, then ≈ 3.988
            ' before RoundQtr.
            udtMeas.ShLth = ((udtMeas.FWidth - (udtMeas.NeckCir / 3.14159265358979)) / 2) - 0.625
            udtMeas.ShLth = RoundQtr(udtMeas.ShLth)
        Else
            udtMeas.Cf = udtMeas.Cb - 1.5
            ' A slope of zero is treated as unset and filled with a default offset. For example,
            ' Cb = 14 gives BSlope 15.25, and Cf = 12.5 gives FSlope 15.5.
            If udtMeas.BSlope = 0 Then udtMeas.BSlope = udtMeas.Cb + 1.25
            If udtMeas.FSlope = 0 Then udtMeas.FSlope = udtMeas.Cf + 3

            ' BSlope is clamped into the range Cb + 0.5 to Cb + 2.0. For example, with Cb = 14 a
            ' BSlope of 14.2 becomes 14.5 and a BSlope of 17 becomes 16.
            If udtMeas.BSlope < (udtMeas.Cb + 0.5) Then udtMeas.BSlope = udtMeas.Cb + 0.5
            If udtMeas.BSlope > (udtMeas.Cb + 2.0) Then udtMeas.BSlope = udtMeas.Cb + 2.0
            If udtMeas.Cf > udtMeas.Cb Then udtMeas.Cf = udtMeas.Cb - 1.5
            ' Unlike BSlope, an out-of-range FSlope is not clamped to the nearer bound. Anything
            ' outside Cf + 2.5 to Cf + 3.5 is reset to the middle value Cf + 3. With Cf = 12.5,
            ' both 14 and 16.5 become 15.5.
            If udtMeas.FSlope < (udtMeas.Cf + 2.5) Then udtMeas.FSlope = udtMeas.Cf + 3
            If udtMeas.FSlope > (udtMeas.Cf + 3.5) Then udtMeas.FSlope = udtMeas.Cf + 3

            ' The front width may equal the back width, but if it is larger it is set to half an
            ' inch under it. For example, BWidth 15 and FWidth 15.2 give FWidth 14.5.
            If udtMeas.FWidth > udtMeas.BWidth Then udtMeas.FWidth = udtMeas.BWidth - 0.5
        End If

    End Sub

    ' ********************************************************************************************
    '     ROUTINE:	UpdateStyle
    '
    '     Description:	This routine calls all the main drawing routines for all garment
    '           types and pattern pieces after the screen is refreshed and cleared.
    '
    '     Parameters:	None.
    '
    '     Returns:	None.
    '
    '     Created: 1-29-02
    '
    '     Modification History:
    '     09-23-02  Fixed drawing errors when sleeve is selected in jumpsuit and the
    '               sleeve style is raglan.  Error triggered when changes made on
    '               jumpsuit created in VELROVEX5 program.
    '     07-30-09  Checks gbArmholeFlag & gbNeckFlag before zooming.
    ' ********************************************************************************************
    Friend Sub UpdateStyle()
        ' This flag is passed to CalcArmhole after each draw. The retry loops below read it to
        ' decide whether to raise Armdrop and draw again.
        Dim bArmholeFlag As Boolean
        Dim sSummaryPath As String = gsSystemPath & "\Contents\HTML\Summary.htm"

        ' Any exception raised by a drawing routine skips the rest of the update, including the
        ' redraw, measure-form reconciliation and summaries, and is reported through GeneralError.
        Try
            'Initialize
            gdBicepArmDrop = 0
            ' These per-draft globals are cleared so that each drawing routine starts from zero.
            ' In particular, the Armdrop computed below starts from ArmDropSetting alone, because
            ' gdBicepArmDrop is 0.
            gdCapIncrement = 0
            giFBodySide = 0
            ' The back's centre back hem point is this draft's: DrawCenterBack sets a bodice's, and
            ' DrawStraightBackHemline takes -gdBodyWidth where none is set (a skirt), not an earlier draft's.
            gdpCbHem = Nothing
            giBBodySide = 0
            ' For example, ChestCir 36 with ChestEase 4 gives gdBodyWidth = 20.
            gdBodyWidth = (udtMeas.ChestCir + udtSetting.ChestEase) / 2 'body width at side = half width plus chest ease
            ' gdSloperBodyWidth starts from the same half-width value as gdBodyWidth but is held
            ' in its own global.
            gdSloperBodyWidth = (udtMeas.ChestCir + udtSetting.ChestEase) / 2
            ' Only ease above 3 adds design ease, spread over eighths. For example, ChestEase 5
            ' gives (5 − 3) / 8 = 0.25, while any ease of 3 or less gives 0.
            If udtSetting.ChestEase > 3 Then
                gdDesignEase = (udtSetting.ChestEase - 3) / 8
            Else
                gdDesignEase = 0 'differential between standard chest ease (3") and selected chest ease
            End If

            'set name of style if new style
            If gbLoadStyle = False Then
                If udtStyle.StyleName = String.Empty Then
                    ' Garment types 6 and 8 (pants and skirts in the dispatch below) use the
                    ' lower-garment style text, and all other types use the upper-garment text.
                    ' Either is joined to the type name with an underscore.
                    Select Case giGarmentType
                        Case 6, 8
                            udtStyle.StyleName = udtStyleText.LStyle & "_" & GetGarmentTypeForStyleName()
                        Case Else
                            udtStyle.StyleName = udtStyleText.UStyle & "_" & GetGarmentTypeForStyleName()
                    End Select
                End If
            End If

            ' The outer Select picks the garment and the inner Select picks the piece by
            ' giComponentFlag. In the shown branches, 2 draws the collar, 4 the pocket, 5 a lower
            ' piece, and 1 or 3 the body, with 3 adding the sleeve.
            Select Case giGarmentType
                Case 1 'fitting forms
                    Select Case udtStyleText.UStyle
                        Case "Fitting Dress", "Strapless Fitting Dress"
                            ' Because gdBicepArmDrop was reset above, Armdrop starts equal to
                            ' ArmDropSetting on every update.
                            udtSetting.Armdrop = gdBicepArmDrop + udtSetting.ArmDropSetting
                            DrawSlopers()
                            CalcArmhole(bArmholeFlag)
                            ' Each pass lowers the armhole by 1/8 and redraws, and gdBicepArmDrop
                            ' keeps the latest drop. Starting from 3.75 while the flag stays set,
                            ' the drafts are drawn at 3.875, 4.0 and 4.125, after which the loop
                            ' stops because 4.125 > 4, even if the flag is still set.
                            Do While bArmholeFlag = True And udtSetting.Armdrop <= 4
                                udtSetting.Armdrop = udtSetting.Armdrop + 0.125
                                gdBicepArmDrop = udtSetting.Armdrop
                                DrawSlopers()
                                CalcArmhole(bArmholeFlag)
                            Loop
                            'zoom to full screen if the neckline is not past the armhole.
                            If gbArmholeFlag = False And gbNeckFlag = False Then gActiveCAD.ZoomAllTool()
                            ' The combo box shows the user's ArmDropSetting converted by dUnits,
                            ' not the adjusted Armdrop reached by the loop.
                            cmbArmhole.Text = RoundNum(udtSetting.ArmDropSetting * udtGlobal.dUnits).ToString
                        Case "Fitting Pants"
                            DrawSlopers()
                            ' Fitting pants skip the zoom while the crotch tool is active, so the
                            ' user's current view is kept.
                            If gbCrotchToolFlag = False Then gActiveCAD.ZoomAllTool()
                        Case "Fitting Skirt"
                            DrawSlopers()
                            gActiveCAD.ZoomAllTool()
                    End Select

                Case 2 'blouses
                    Select Case giComponentFlag
                        Case 1
                            udtSetting.Armdrop = gdBicepArmDrop + udtSetting.ArmDropSetting
                            DrawBlouse()
                            Select Case udtStyle.SleeveStyle
                                ' Only the sleeve styles listed here run the armhole check and
                                ' retry; any other sleeve style keeps the single draw above.
                                Case 2, 3, 4, 5, 6, 7, 9, 10, 11, 14, 15, 16, 17, 18, 19, 22, _
                                    23, 26, 30, 31, 32, 33, 34, 46, 47
                                    CalcArmhole(bArmholeFlag)
                                    Do While bArmholeFlag = True And udtSetting.Armdrop <= 4
                                        udtSetting.Armdrop = udtSetting.Armdrop + 0.125
                                        gdBicepArmDrop = udtSetting.Armdrop
                                        DrawBlouse()
                                        CalcArmhole(bArmholeFlag)
                                    Loop
                            End Select
                        Case 3
                            udtSetting.Armdrop = gdBicepArmDrop + udtSetting.ArmDropSetting
                            DrawBlouse()
                            Select Case udtStyle.SleeveStyle
                                Case 2, 3, 4, 5, 6, 7, 9, 10, 11, 14, 15, 16, 17, 18, 19, 22, _
                                    23, 26, 30, 31, 32, 33, 34, 46, 47
                                    CalcArmhole(bArmholeFlag)
                                    Do While bArmholeFlag = True And udtSetting.Armdrop <= 4
                                        udtSetting.Armdrop = udtSetting.Armdrop + 0.125
                                        gdBicepArmDrop = udtSetting.Armdrop
                                        DrawBlouse()
                                        CalcArmhole(bArmholeFlag)
                                    Loop
                            End Select
                            ' The sleeve is drawn only after the armhole loop has settled, so it
                            ' is drafted against the final Armdrop and gdBicepArmDrop.
                            DrawSleeve()
                            ' gdCapDiff is read after DrawSleeve, and the cap-ease label is
                            ' refreshed only outside full-screen mode.
                            If gbFullScreenFlag = False Then lblCapEase.Text = RoundNum(gdCapDiff).ToString
                        Case 2
                            ' For a raglan style the body and sleeve are redrawn before the collar
                            ' is drawn. For other styles only the collar is drawn.
                            If udtStyleText.UStyle = "Raglan" Then
                                DrawBlouse()
                                DrawSleeve()
                            End If
                            DrawCollar()
                        Case 4
                            DrawPocket()
                    End Select
                    'zoom to full screen if the neckline is not past the armhole.
                    If gbArmholeFlag = False And gbNeckFlag = False Then gActiveCAD.ZoomAllTool()
                    cmbArmhole.Text = RoundNum(udtSetting.ArmDropSetting * udtGlobal.dUnits).ToString

                ' The dress dispatch matches the blouse one but adds component 5 for the dress
                ' skirt.
                Case 3 'dress
                    Select Case giComponentFlag
                        Case 1
                            udtSetting.Armdrop = gdBicepArmDrop + udtSetting.ArmDropSetting
                            DrawDressBodice()
                            Select Case udtStyle.SleeveStyle
                                Case 2, 3, 4, 5, 6, 7, 9, 10, 11, 14, 15, 16, 17, 18, 19, 22, _
                                    23, 26, 30, 31, 32, 33, 34, 46, 47
                                    CalcArmhole(bArmholeFlag)
                                    Do While bArmholeFlag = True And udtSetting.Armdrop <= 4
                                        udtSetting.Armdrop = udtSetting.Armdrop + 0.125
                                        gdBicepArmDrop = udtSetting.Armdrop
                                        DrawDressBodice()
                                        CalcArmhole(bArmholeFlag)
                                    Loop
                            End Select
                        Case 3
                            udtSetting.Armdrop = gdBicepArmDrop + udtSetting.ArmDropSetting
                            DrawDressBodice()
                            Select Case udtStyle.SleeveStyle
                                Case 2, 3, 4, 5, 6, 7, 9, 10, 11, 14, 15, 16, 17, 18, 19, 22, _
                                    23, 26, 30, 31, 32, 33, 34, 46, 47
                                    CalcArmhole(bArmholeFlag)
                                    Do While bArmholeFlag = True And udtSetting.Armdrop <= 4
                                        udtSetting.Armdrop = udtSetting.Armdrop + 0.125
                                        gdBicepArmDrop = udtSetting.Armdrop
                                        DrawDressBodice()
                                        CalcArmhole(bArmholeFlag)
                                    Loop
                            End Select
                            DrawSleeve()
                            If gbFullScreenFlag = False Then lblCapEase.Text = RoundNum(gdCapDiff).ToString
                        Case 2
                            If udtStyleText.UStyle = "Raglan" Then
                                DrawDressBodice()
                                DrawSleeve()
                            End If
                            DrawCollar()
                        Case 4
                            DrawPocket()
                        Case 5
                            DrawDressSkirt()
                    End Select
                    'zoom to full screen if the neckline is not past the armhole.
                    If gbArmholeFlag = False And gbNeckFlag = False Then gActiveCAD.ZoomAllTool()
                    cmbArmhole.Text = RoundNum(udtSetting.ArmDropSetting * udtGlobal.dUnits).ToString

                Case 4 'jackets
                    Select Case giComponentFlag
                        Case 1
                            udtSetting.Armdrop = gdBicepArmDrop + udtSetting.ArmDropSetting
                            DrawJacket()
                            Select Case udtStyle.SleeveStyle
                                Case 2, 3, 4, 5, 6, 7, 9, 10, 11, 14, 15, 16, 17, 18, 19, 22, _
                                    23, 26, 30, 31, 32, 33, 34, 46, 47
                                    CalcArmhole(bArmholeFlag)
                                    Do While bArmholeFlag = True And udtSetting.Armdrop <= 4
                                        udtSetting.Armdrop = udtSetting.Armdrop + 0.125
                                        gdBicepArmDrop = udtSetting.Armdrop
                                        DrawJacket()
                                        CalcArmhole(bArmholeFlag)
                                    Loop
                            End Select
                        Case 3
                            udtSetting.Armdrop = gdBicepArmDrop + udtSetting.ArmDropSetting
                            DrawJacket()
                            Select Case udtStyle.SleeveStyle
                                Case 2, 3, 4, 5, 6, 7, 9, 10, 11, 14, 15, 16, 17, 18, 19, 22, _
                                    23, 26, 30, 31, 32, 33, 34, 46, 47
                                    CalcArmhole(bArmholeFlag)
                                    Do While bArmholeFlag = True And udtSetting.Armdrop <= 4
                                        udtSetting.Armdrop = udtSetting.Armdrop + 0.125
                                        gdBicepArmDrop = udtSetting.Armdrop
                                        DrawJacket()
                                        CalcArmhole(bArmholeFlag)
                                    Loop
                            End Select
                            DrawSleeve()
                            If gbFullScreenFlag = False Then lblCapEase.Text = RoundNum(gdCapDiff).ToString
                        Case 2
                            If udtStyleText.UStyle = "Raglan" Then
                                DrawJacket()
                                DrawSleeve()
                            End If
                            DrawCollar()
                        Case 4
                            DrawPocket()
                    End Select
                    'zoom to full screen if the neckline is not past the armhole.
                    If gbArmholeFlag = False And gbNeckFlag = False Then gActiveCAD.ZoomAllTool()
                    cmbArmhole.Text = RoundNum(udtSetting.ArmDropSetting * udtGlobal.dUnits).ToString

                ' Jumpsuits zoom inside several component branches and then again after the Select
                ' when neither the armhole flag nor the neck flag is set.
                Case 5 'jumpsuits
                    Select Case giComponentFlag
                        Case 1
                            udtSetting.Armdrop = gdBicepArmDrop + udtSetting.ArmDropSetting
                            DrawJumpsuit()
                            Select Case udtStyle.SleeveStyle
                                Case 2, 3, 4, 5, 6, 7, 9, 10, 11, 14, 15, 16, 17, 18, 19, 22, _
                                    23, 26, 30, 31, 32, 33, 34, 46, 47
                                    CalcArmhole(bArmholeFlag)
                                    Do While bArmholeFlag = True And udtSetting.Armdrop <= 4
                                        udtSetting.Armdrop = udtSetting.Armdrop + 0.125
                                        gdBicepArmDrop = udtSetting.Armdrop
                                        DrawJumpsuit()
                                        CalcArmhole(bArmholeFlag)
                                    Loop
                            End Select
                            If gbArmholeFlag = False And gbNeckFlag = False Then gActiveCAD.ZoomAllTool()
                        Case 3
                            udtSetting.Armdrop = gdBicepArmDrop + udtSetting.ArmDropSetting
                            DrawJumpsuit()
                            Select Case udtStyle.SleeveStyle
                                Case 2, 3, 4, 5, 6, 7, 9, 10, 11, 14, 15, 16, 17, 18, 19, 22, _
                                    23, 26, 30, 31, 32, 33, 34, 46, 47
                                    CalcArmhole(bArmholeFlag)
                                    Do While bArmholeFlag = True And udtSetting.Armdrop <= 4
                                        udtSetting.Armdrop = udtSetting.Armdrop + 0.125
                                        gdBicepArmDrop = udtSetting.Armdrop
                                        DrawJumpsuit()
                                        CalcArmhole(bArmholeFlag)
                                    Loop
                            End Select
                            DrawSleeve()
                            If gbFullScreenFlag = False Then lblCapEase.Text = RoundNum(gdCapDiff).ToString
                            gActiveCAD.ZoomAllTool()
                        Case 2
                            If udtStyleText.UStyle = "Raglan" Then
                                DrawJumpsuit()
                                DrawSleeve()
                            End If
                            DrawCollar()
                            gActiveCAD.ZoomAllTool()
                        Case 4
                            DrawPocket()
                            gActiveCAD.ZoomAllTool()
                        ' Component 5 redraws the whole jumpsuit and zooms unless the crotch tool
                        ' is active.
                        Case 5
                            DrawJumpsuit()
                            If gbCrotchToolFlag = False Then gActiveCAD.ZoomAllTool()
                    End Select
                    'zoom to full screen if the neckline is not past the armhole.
                    If gbArmholeFlag = False And gbNeckFlag = False Then gActiveCAD.ZoomAllTool()
                    cmbArmhole.Text = RoundNum(udtSetting.ArmDropSetting * udtGlobal.dUnits).ToString

                ' Pants draw only for components 5 and 4. Any other component draws nothing, but
                ' the zoom check below still runs.
                Case 6 'pants
                    Select Case giComponentFlag
                        Case 5
                            DrawPants()
                        Case 4
                            DrawPocket()
                    End Select
                    'zoom out if the measurement window is in view and the style is a Pull On Pants
                    If gbCrotchToolFlag = False Then gActiveCAD.ZoomAllTool()

                Case 7 'sheaths
                    Select Case giComponentFlag
                        Case 1
                            udtSetting.Armdrop = gdBicepArmDrop + udtSetting.ArmDropSetting
                            DrawSheath()
                            Select Case udtStyle.SleeveStyle
                                ' For sheaths, component 1 lists the sleeve styles without 46 and
                                ' 47, so those two styles skip the armhole retry here but not in
                                ' component 3.
                                Case 2, 3, 4, 5, 6, 7, 9, 10, 11, 14, 15, 16, 17, 18, 19, 22, _
                                    23, 26, 30, 31, 32, 33, 34
                                    CalcArmhole(bArmholeFlag)
                                    Do While bArmholeFlag = True And udtSetting.Armdrop <= 4
                                        udtSetting.Armdrop = udtSetting.Armdrop + 0.125
                                        gdBicepArmDrop = udtSetting.Armdrop
                                        DrawSheath()
                                        CalcArmhole(bArmholeFlag)
                                    Loop
                            End Select
                        Case 3
                            udtSetting.Armdrop = gdBicepArmDrop + udtSetting.ArmDropSetting
                            DrawSheath()
                            Select Case udtStyle.SleeveStyle
                                Case 2, 3, 4, 5, 6, 7, 9, 10, 11, 14, 15, 16, 17, 18, 19, 22, _
                                    23, 26, 30, 31, 32, 33, 34, 46, 47
                                    CalcArmhole(bArmholeFlag)
                                    Do While bArmholeFlag = True And udtSetting.Armdrop <= 4
                                        udtSetting.Armdrop = udtSetting.Armdrop + 0.125
                                        gdBicepArmDrop = udtSetting.Armdrop
                                        DrawSheath()
                                        CalcArmhole(bArmholeFlag)
                                    Loop
                            End Select
                            DrawSleeve()
                            If gbFullScreenFlag = False Then lblCapEase.Text = RoundNum(gdCapDiff).ToString
                        Case 2
                            If udtStyleText.UStyle = "Raglan" Then
                                DrawSheath()
                                DrawSleeve()
                            End If
                            DrawCollar()
                        Case 4
                            DrawPocket()
                    End Select
                    'zoom to full screen if the neckline is not past the armhole.
                    If gbArmholeFlag = False And gbNeckFlag = False Then gActiveCAD.ZoomAllTool()
                    cmbArmhole.Text = RoundNum(udtSetting.ArmDropSetting * udtGlobal.dUnits).ToString

                Case 8 'skirts
                    Select Case giComponentFlag
                        Case 4
                            DrawPocket()
                        ' Every skirt component except the pocket redraws the whole skirt, and
                        ' skirts always zoom afterwards.
                        Case Else
                            DrawSkirt()
                    End Select
                    gActiveCAD.ZoomAllTool()

                Case 9 'accessories
                    Select Case giComponentFlag
                        Case 4
                            ' The accessory pocket is drawn on CAD3 and zoomed there. gActiveCAD
                            ' is then set back to CAD1 and the component flag to 1, so the zoom
                            ' and redraw that follow, and the next update, work on the main
                            ' accessory drawing.
                            gActiveCAD = CAD3
                            DrawPocket()
                            CAD3.ZoomAllTool()
                            giComponentFlag = 1
                            gActiveCAD = CAD1
                        Case Else
                            DrawAccessories()
                    End Select
                    gActiveCAD.ZoomAllTool()
            End Select

            'Reset toolflags (type of tool not active)
            gbCrotchToolFlag = False
            gbArmholeFlag = False
            ' The redraw applies to whichever CAD control is active, which is CAD1 again even
            ' after the accessory pocket branch.
            gActiveCAD.RedrawTool()

            'reconcile measure form
            Select Case giGarmentType
                Case 9
                    GetAccessoriesDrawing()
                Case 1
                    GetSloperDrawing()
                Case 2
                    GetBlouseDrawing()
                Case 3
                    GetDressDrawing()
                Case 4
                    GetJacketDrawing()
                Case 5
                    GetJumpsuitDrawing()
                Case 6
                    GetPantsDrawing()
                Case 7
                    GetSheathDrawing()
                Case 8
                    GetSkirtDrawing()
            End Select

            ' Summary 1 is shown for every garment, while summary 3 is skipped for accessories
            ' (type 9).
            DisplaySummaries(1)
            If giGarmentType <> 9 Then DisplaySummaries(3)
        Catch ex As Exception
            ' The error report carries the current method's name, taken by reflection, so
            ' GeneralError can say where the failure happened.
            GeneralError(System.Reflection.MethodBase.GetCurrentMethod().Name, ex)
        End Try
    End Sub

    ' ********************************************************************************************
    '     ROUTINE:	UpdateDesignerPatterns
    '
    '     Description:	This routine calls all the main drawing routines for all garment
    '           types and pattern pieces after the screen is refreshed and cleared.
    '
    '     Parameters:	None.
    '
    '     Returns:	None.
    '
    '     Created: 1-29-02
    '
    '     Modification History:
    ' ********************************************************************************************
    Friend Sub UpdateDesignerPatterns()
        Dim bArmholeFlag As Boolean
        Dim sSummaryPath As String = gsSystemPath & "\Contents\HTML\Summary.htm"

        ' Any exception skips the final zoom and redraw and goes to GeneralError.
        Try
            'Initialize
            gdBicepArmDrop = 0
            gdCapIncrement = 0
            giFBodySide = 0
            giBBodySide = 0
            gdBodyWidth = (udtMeas.ChestCir + udtSetting.ChestEase) / 2 'body width at side = half width plus chest ease
            gdSloperBodyWidth = (udtMeas.ChestCir + udtSetting.ChestEase) / 2
            If udtSetting.ChestEase > 3 Then
                gdDesignEase = (udtSetting.ChestEase - 3) / 8
            Else
                gdDesignEase = 0 'differential between standard chest ease (3") and selected chest ease
            End If

            ' The same dispatch as UpdateStyle, but it sets no style name, updates no combo box or
            ' labels, leaves the tool flags alone and shows no summaries.
            Select Case giGarmentType
                Case 1 'fitting forms
                    Select Case udtStyleText.UStyle
                        Case "Fitting Pants"
                            DrawSlopers()
                        Case "Fitting Skirt"
                            DrawSlopers()
                            gActiveCAD.ZoomAllTool()
                        ' Every fitting form other than pants and skirt, including both
                        ' fitting-dress names, takes the armhole retry path. Unlike UpdateStyle,
                        ' there is no zoom inside this branch.
                        Case Else
                            udtSetting.Armdrop = gdBicepArmDrop + udtSetting.ArmDropSetting
                            DrawSlopers()
                            CalcArmhole(bArmholeFlag)
                            Do While bArmholeFlag = True And udtSetting.Armdrop <= 4
                                udtSetting.Armdrop = udtSetting.Armdrop + 0.125
                                gdBicepArmDrop = udtSetting.Armdrop
                                DrawSlopers()
                                CalcArmhole(bArmholeFlag)
                            Loop
                    End Select
                Case 2 'blouses
                    Select Case giComponentFlag
                        Case 1
                            udtSetting.Armdrop = gdBicepArmDrop + udtSetting.ArmDropSetting
                            DrawBlouse()
                            Select Case udtStyle.SleeveStyle
                                Case 2, 3, 4, 5, 6, 7, 9, 10, 11, 14, 15, 16, 17, 18, 19, 22, _
                                    23, 26, 30, 31, 32, 33, 34, 46, 47
                                    CalcArmhole(bArmholeFlag)
                                    Do While bArmholeFlag = True And udtSetting.Armdrop <= 4
                                        udtSetting.Armdrop = udtSetting.Armdrop + 0.125
                                        gdBicepArmDrop = udtSetting.Armdrop
                                        DrawBlouse()
                                        CalcArmhole(bArmholeFlag)
                                    Loop
                            End Select
                        Case 3
                            udtSetting.Armdrop = gdBicepArmDrop + udtSetting.ArmDropSetting
                            DrawBlouse()
                            Select Case udtStyle.SleeveStyle
                                Case 2, 3, 4, 5, 6, 7, 9, 10, 11, 14, 15, 16, 17, 18, 19, 22, _
                                    23, 26, 30, 31, 32, 33, 34, 46, 47
                                    CalcArmhole(bArmholeFlag)
                                    Do While bArmholeFlag = True And udtSetting.Armdrop <= 4
                                        udtSetting.Armdrop = udtSetting.Armdrop + 0.125
                                        gdBicepArmDrop = udtSetting.Armdrop
                                        DrawBlouse()
                                        CalcArmhole(bArmholeFlag)
                                    Loop
                            End Select
                            ' The sleeve is drawn after the armhole loop, as in UpdateStyle, but
                            ' the cap-ease label is not refreshed.
                            DrawSleeve()
                        Case 2
                            If udtStyleText.UStyle = "Raglan" Then
                                DrawBlouse()
                                DrawSleeve()
                            End If
                            DrawCollar()
                        Case 4
                            DrawPocket()
                    End Select
                Case 3 'dress
                    Select Case giComponentFlag
                        Case 1
                            udtSetting.Armdrop = gdBicepArmDrop + udtSetting.ArmDropSetting
                            DrawDressBodice()
                            Select Case udtStyle.SleeveStyle
                                Case 2, 3, 4, 5, 6, 7, 9, 10, 11, 14, 15, 16, 17, 18, 19, 22, _
                                    23, 26, 30, 31, 32, 33, 34, 46, 47
                                    CalcArmhole(bArmholeFlag)
                                    Do While bArmholeFlag = True And udtSetting.Armdrop <= 4
                                        udtSetting.Armdrop = udtSetting.Armdrop + 0.125
                                        gdBicepArmDrop = udtSetting.Armdrop
                                        DrawDressBodice()
                                        CalcArmhole(bArmholeFlag)
                                    Loop
                            End Select
                        Case 3
                            udtSetting.Armdrop = gdBicepArmDrop + udtSetting.ArmDropSetting
                            DrawDressBodice()
                            Select Case udtStyle.SleeveStyle
                                Case 2, 3, 4, 5, 6, 7, 9, 10, 11, 14, 15, 16, 17, 18, 19, 22, _
                                    23, 26, 30, 31, 32, 33, 34, 46, 47
                                    CalcArmhole(bArmholeFlag)
                                    Do While bArmholeFlag = True And udtSetting.Armdrop <= 4
                                        udtSetting.Armdrop = udtSetting.Armdrop + 0.125
                                        gdBicepArmDrop = udtSetting.Armdrop
                                        DrawDressBodice()
                                        CalcArmhole(bArmholeFlag)
                                    Loop
                            End Select
                            DrawSleeve()
                        Case 2
                            If udtStyleText.UStyle = "Raglan" Then
                                DrawDressBodice()
                                DrawSleeve()
                            End If
                            DrawCollar()
                        Case 4
                            DrawPocket()
                        Case 5
                            DrawDressSkirt()
                    End Select
                Case 4 'jackets
                    Select Case giComponentFlag
                        Case 1
                            udtSetting.Armdrop = gdBicepArmDrop + udtSetting.ArmDropSetting
                            DrawJacket()
                            Select Case udtStyle.SleeveStyle
                                Case 2, 3, 4, 5, 6, 7, 9, 10, 11, 14, 15, 16, 17, 18, 19, 22, _
                                    23, 26, 30, 31, 32, 33, 34, 46, 47
                                    CalcArmhole(bArmholeFlag)
                                    Do While bArmholeFlag = True And udtSetting.Armdrop <= 4
                                        udtSetting.Armdrop = udtSetting.Armdrop + 0.125
                                        gdBicepArmDrop = udtSetting.Armdrop
                                        DrawJacket()
                                        CalcArmhole(bArmholeFlag)
                                    Loop
                            End Select
                        Case 3
                            udtSetting.Armdrop = gdBicepArmDrop + udtSetting.ArmDropSetting
                            DrawJacket()
                            Select Case udtStyle.SleeveStyle
                                Case 2, 3, 4, 5, 6, 7, 9, 10, 11, 14, 15, 16, 17, 18, 19, 22, _
                                    23, 26, 30, 31, 32, 33, 34, 46, 47
                                    CalcArmhole(bArmholeFlag)
                                    Do While bArmholeFlag = True And udtSetting.Armdrop <= 4
                                        udtSetting.Armdrop = udtSetting.Armdrop + 0.125
                                        gdBicepArmDrop = udtSetting.Armdrop
                                        DrawJacket()
                                        CalcArmhole(bArmholeFlag)
                                    Loop
                            End Select
                            DrawSleeve()
                        Case 2
                            If udtStyleText.UStyle = "Raglan" Then
                                DrawJacket()
                                DrawSleeve()
                            End If
                            DrawCollar()
                        Case 4
                            DrawPocket()
                    End Select
                Case 5 'jumpsuits
                    Select Case giComponentFlag
                        Case 1
                            udtSetting.Armdrop = gdBicepArmDrop + udtSetting.ArmDropSetting
                            DrawJumpsuit()
                            Select Case udtStyle.SleeveStyle
                                Case 2, 3, 4, 5, 6, 7, 9, 10, 11, 14, 15, 16, 17, 18, 19, 22, _
                                    23, 26, 30, 31, 32, 33, 34, 46, 47
                                    CalcArmhole(bArmholeFlag)
                                    Do While bArmholeFlag = True And udtSetting.Armdrop <= 4
                                        udtSetting.Armdrop = udtSetting.Armdrop + 0.125
                                        gdBicepArmDrop = udtSetting.Armdrop
                                        DrawJumpsuit()
                                        CalcArmhole(bArmholeFlag)
                                    Loop
                            End Select
                        Case 3
                            udtSetting.Armdrop = gdBicepArmDrop + udtSetting.ArmDropSetting
                            DrawJumpsuit()
                            Select Case udtStyle.SleeveStyle
                                Case 2, 3, 4, 5, 6, 7, 9, 10, 11, 14, 15, 16, 17, 18, 19, 22, _
                                    23, 26, 30, 31, 32, 33, 34, 46, 47
                                    CalcArmhole(bArmholeFlag)
                                    Do While bArmholeFlag = True And udtSetting.Armdrop <= 4
                                        udtSetting.Armdrop = udtSetting.Armdrop + 0.125
                                        gdBicepArmDrop = udtSetting.Armdrop
                                        DrawJumpsuit()
                                        CalcArmhole(bArmholeFlag)
                                    Loop
                            End Select
                            DrawSleeve()
                        Case 2
                            If udtStyleText.UStyle = "Raglan" Then
                                DrawJumpsuit()
                                DrawSleeve()
                            End If
                            DrawCollar()
                            gActiveCAD.ZoomAllTool()
                        Case 4
                            DrawPocket()
                            gActiveCAD.ZoomAllTool()
                        Case 5
                            ' Component 5 redraws the jumpsuit without a zoom of its own and
                            ' relies on the unconditional zoom at the end.
                            DrawJumpsuit()
                    End Select
                Case 6 'pants
                    Select Case giComponentFlag
                        Case 5
                            DrawPants()
                        Case 4
                            DrawPocket()
                    End Select
                Case 7 'sheaths
                    Select Case giComponentFlag
                        Case 1
                            udtSetting.Armdrop = gdBicepArmDrop + udtSetting.ArmDropSetting
                            DrawSheath()
                            Select Case udtStyle.SleeveStyle
                                Case 2, 3, 4, 5, 6, 7, 9, 10, 11, 14, 15, 16, 17, 18, 19, 22, _
                                    23, 26, 30, 31, 32, 33, 34
                                    CalcArmhole(bArmholeFlag)
                                    Do While bArmholeFlag = True And udtSetting.Armdrop <= 4
                                        udtSetting.Armdrop = udtSetting.Armdrop + 0.125
                                        gdBicepArmDrop = udtSetting.Armdrop
                                        DrawSheath()
                                        CalcArmhole(bArmholeFlag)
                                    Loop
                            End Select
                        Case 3
                            udtSetting.Armdrop = gdBicepArmDrop + udtSetting.ArmDropSetting
                            DrawSheath()
                            Select Case udtStyle.SleeveStyle
                                Case 2, 3, 4, 5, 6, 7, 9, 10, 11, 14, 15, 16, 17, 18, 19, 22, _
                                    23, 26, 30, 31, 32, 33, 34, 46, 47
                                    CalcArmhole(bArmholeFlag)
                                    Do While bArmholeFlag = True And udtSetting.Armdrop <= 4
                                        udtSetting.Armdrop = udtSetting.Armdrop + 0.125
                                        gdBicepArmDrop = udtSetting.Armdrop
                                        DrawSheath()
                                        CalcArmhole(bArmholeFlag)
                                    Loop
                            End Select
                            DrawSleeve()
                        Case 2
                            If udtStyleText.UStyle = "Raglan" Then
                                DrawSheath()
                                DrawSleeve()
                            End If
                            DrawCollar()
                        Case 4
                            DrawPocket()
                    End Select
                Case 8 'skirts
                    Select Case giComponentFlag
                        Case 4
                            DrawPocket()
                        Case Else
                            DrawSkirt()
                    End Select
                    gActiveCAD.ZoomAllTool()
                ' The accessory pocket is handled on CAD3 as in UpdateStyle, and gActiveCAD is
                ' restored to CAD1 before the final zoom.
                Case 9
                    Select Case giComponentFlag
                        Case 4
                            gActiveCAD = CAD3
                            DrawPocket()
                            CAD3.ZoomAllTool()
                            giComponentFlag = 1
                            gActiveCAD = CAD1
                        Case Else
                            DrawAccessories()
                    End Select
            End Select

            ' The zoom is unconditional here, with no check of the armhole, neck or crotch flags,
            ' so every call ends fully zoomed out.
            gActiveCAD.ZoomAllTool()
            gActiveCAD.RedrawTool()
        Catch ex As Exception
            GeneralError(System.Reflection.MethodBase.GetCurrentMethod().Name, ex)
        End Try

    End Sub

    ' ********************************************************************************************
    '     Routine: GetPatternCount
    '
    '     Description: This function determines the amount of patterns in the current system.  
    '       Called by frmGraphics_Load.
    '
    '     Returns: The number of layers containing data (which should equal the amount of patterns)
    '
    '     Created: 7/02/09
    '
    '     Modification History:
    ' ********************************************************************************************
    Friend Function GetPatternCount() As Integer
        ' This is set for each layer in turn and is counted only when true.
        Dim bHasData As Boolean
        Dim lPatternCount As Integer
        Dim i As Integer

        ' The count comes from the print form's combined CAD control, not from the active drawing.
        With frmPrint.CADAll
            ' Exploding everything and unloading unused symbol definitions before the scan means
            ' layer data reflects plain entities, not block references. The selection is cleared
            ' afterwards.
            .SelectAll()
            .ExplodeTool()
            .UnloadUnusedSymbolDefinitions()
            .DeSelectAll()
            ' Layers 0 to 200 inclusive are scanned, which is 201 layers, so the result ranges
            ' from 0 to 201 and layers above 200 are not counted.
            For i = 0 To 200 'max number of patterns
                bHasData = .GetLayerHasData(i)
                If bHasData = True Then lPatternCount += 1
            Next i
        End With

        Return lPatternCount
    End Function

    ' ********************************************************************************************
    '     Routine: GetPatternNames
    '
    '     Description: This function determines the name of the patterns in the current system.  
    '       Called by frmGraphics_Load.
    '
    '     Returns: None.
    '
    '     Created: 7/02/09
    '
    '     Modification History:
    ' ********************************************************************************************
    Friend Sub GetPatternNames()
        Dim bFound As Boolean
        Dim lCounter As Integer
        ' The handle starts at -1 and is filled by FirstSelected, then advanced in place by
        ' NextSelected.
        Dim i As Long = -1
        Dim lCadStyleId As Long
        Dim sString As String
        Dim sReverse As String

        With frmPrint.CADAll
            Try
                'get names from string in text descriptor
                .SelectAll()
                .ExplodeTool()
                .UnloadUnusedSymbolDefinitions()
                .PurgeErased()
                bFound = .SelectAll()
                bFound = .FirstSelected(i)
                ' The loop walks every selected entity until NextSelected returns False. If
                ' nothing is selected, FirstSelected returns False and the loop body never runs.
                Do While bFound = True
                    lCadStyleId = .GetKind(i)
                    ' Only text entities are inspected; every other kind is passed over.
                    If lCadStyleId = ObjectKindType.Text Then 'we are looking for text
                        sString = .GetTextString(i)

                        'break the string passed from dialog into pieces containing the pattern number
                        If InStr(sString, "Pattern:", CompareMethod.Text) <> 0 Then
                            ' Reversing the text lets InStr find the last colon in the original
                            ' string as the first colon in the reversed one.
                            sReverse = StrReverse(sString)

                            StrReverse(Left(sReverse, InStr(1, sReverse, ":", CompareMethod.Binary) - 2))
                            ' lCounter counts each text entity that contains the marker.
                            lCounter = lCounter + 1

                            sString = String.Empty
                        End If
                    End If
                    bFound = .NextSelected(i)
                Loop

                ' CreateBlocks runs on the print form's control after the scan and inside the same
                ' Try, so its failures are also reported through GeneralError.
                CreateBlocks(frmPrint.CADAll)
            Catch ex As Exception
                GeneralError(System.Reflection.MethodBase.GetCurrentMethod().Name, ex)
            End Try

        End With
    End Sub

    ' ********************************************************************************************
    '     ROUTINE:	GetWildCut
    '
    '     Description:	Sets base flare for bottoms based on hip circumferences.
    '
    '     Parameters:	None.
    '
    '     Returns:	None.
    '
    '     Created: 01-20-04
    '
    '     Modification History:
    ' ********************************************************************************************
    Friend Sub GetWildCut()

        'skirts, pants, dresses.
        If udtMeas.HipCir < 35 Then
            ' Each band is 5 inches of hip wide and the lower bound is inclusive. For example,
            ' HipCir 40 gives 6 and HipCir 39.9 gives 5.
            gdWildCutAngle = 4
        ElseIf udtMeas.HipCir >= 35 And udtMeas.HipCir < 40 Then
            gdWildCutAngle = 5
        ElseIf udtMeas.HipCir >= 40 And udtMeas.HipCir < 45 Then
            gdWildCutAngle = 6
        ElseIf udtMeas.HipCir >= 45 And udtMeas.HipCir < 50 Then
            gdWildCutAngle = 7
        ElseIf udtMeas.HipCir >= 50 Then
            ' A hip of 50 or more gives 8.25. Together with the first branch, every numeric hip
            ' value sets an angle.
            gdWildCutAngle = 8.25
        End If

    End Sub

    ' ********************************************************************************************
    '     Routine: CheckForSleeve
    '
    '     Description: Determines if new sleeve calculations need to be done based on opening a
    '               new style v. loading a design.
    '
    '     Returns: Whether arm calculations need to be done.
    '
    '     Created: 8-1-04
    '
    '     Modification History:
    ' ********************************************************************************************
    Friend Function CheckForSleeve() As Boolean
        ' This defaults to False, and each path through the Select assigns it explicitly.
        Dim bCalculate As Boolean

        ' Only blouses, dresses, jackets, jumpsuits and sheaths are examined further. Every other
        ' garment type returns True.
        Select Case giGarmentType
            Case 2, 3, 4, 5, 7 'blouses, dresses, jacket, jumpsuits, sheaths
                Select Case udtStyleText.UStyle
                    ' Only the listed upper styles can skip the calculation; any other style name
                    ' returns True.
                    Case "Classic", "Yoked", "Tie Front", "Dress Shirt", "Swing", "Crop Top", "Criss Cross", _
                            "Peplum", "Box", "Cropped", "Panel", "Yoked Swing", "Bolero", "Tent", "Inset Yoke", _
                            "Belted", "Pleated", "Slant Seam", "One Shoulder", "Scarf Wrap"
                        ' A SleeveStyle below 1 leads to the neckline and shoulder checks; any
                        ' style of 1 or more returns True.
                        If udtStyle.SleeveStyle < 1 Then
                            Select Case udtStyle.FNeckline
                                ' Necklines 22 and 23 always need the calculation, even without a
                                ' sleeve.
                                Case 22, 23 'slant drawn neck
                                    bCalculate = True
                                Case Else
                                    ' The result is False only when the garment type and style are
                                    ' in the lists above, SleeveStyle is under 1, the neckline is
                                    ' not 22 or 23, and ShoulderLength is zero or more. For
                                    ' example, a sleeveless "Classic" blouse with neckline 1 and
                                    ' shoulder length 4 returns False, while the same blouse with
                                    ' shoulder length −1 returns True.
                                    If udtSetting.ShoulderLength < 0 Then
                                        bCalculate = True
                                    Else
                                        bCalculate = False
                                    End If
                            End Select
                        Else
                            bCalculate = True
                        End If
                    Case Else
                        bCalculate = True
                End Select
            Case Else
                bCalculate = True
        End Select

        Return bCalculate

    End Function

End Module
