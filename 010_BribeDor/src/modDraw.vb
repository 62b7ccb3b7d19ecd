''' <summary>
''' Rebuilds garment patterns from shared global measurement, setting and style state, and reads
''' pattern texts back from the print form's CAD control. CreateStyle disposes whichever form
''' gsFormFlag names, usually derives drafting values through SetInitialMeasurements (which ends
''' with GetWildCut and GetTummyAdjustment), then hands off to ShowForm. UpdateStyle and
''' UpdateDesignerPatterns zero the per-draw values, dispatch on giGarmentType and giComponentFlag
''' to the drawing routines, then zoom and redraw gActiveCAD; only UpdateStyle also names new styles
''' and refreshes labels, drawings and summaries. GetPatternCount and GetPatternNames both explode
''' every block on frmPrint.CADAll before inspecting it.
''' </summary>
Module modDraw

    Friend Sub CreateStyle()
        ' Measurements are derived again only when leaving a form other than print or save, so
        ' those two paths keep the current derived values; from frmMeasure the entered values are
        ' read first inside SetInitialMeasurements.
        If gsFormFlag <> "frmPrint" And gsFormFlag <> "frmSave" Then
            SetInitialMeasurements()
        End If

        ' Only these four flags dispose their form here; any other flag, such as a garment form,
        ' leaves its form untouched.
        Select Case gsFormFlag
            Case "frmMeasure"
                frmMeasure.Dispose()
            Case "frmPrint"
                frmPrint.Dispose()
            Case "frmSave"
                frmSave.Dispose()
            Case "frmWelcome"
                frmWelcome.Dispose()
        End Select

        ' An empty previous-form flag is the only case that calls UnloadForms.
        If gsPrevFormLoadedFlag = "" Then
            UnloadForms()
        End If

        ' When the save form was the previous one, the flag is replaced by the name from
        ' GetFormNameForCreateStyle, so frmSave is not kept as the form to go back to.
        If gsPrevFormLoadedFlag = "frmSave" Then
            gsPrevFormLoadedFlag = GetFormNameForCreateStyle()
        End If

        ' Every garment selection flag becomes frmWelcome before ShowForm is called.
        Select Case gsFormFlag
            Case "frmSlopers", "frmShirts", "frmJackets", "frmJumpsuits", "frmPants", "frmAccessories"
                gsFormFlag = "frmWelcome"
        End Select

        ShowForm()
    End Sub

    ''' <summary>
    ''' Derives drafting values from udtMeas and udtSetting into globals, overwriting Cf, BSlope,
    ''' FSlope, FWidth and ShLth in udtMeas each time. Example: Height 70 and Cb 17 give sideseam
    ''' 45, Cfl 44.875 and Cbl 44.75; CrotchLength 30 and HipCir 40 give crotch depth (30 - 5) /
    ''' 1.95 = 12.82 and inseam CInt(32.18) = 32. CInt rounds a .5 result to the even integer.
    ''' </summary>
    Friend Sub SetInitialMeasurements()
        If gsFormFlag = "frmMeasure" Then
            GetMeasures()
        End If

        gdSideseam = udtMeas.Height - udtMeas.Cb - 8
        gdCfl = gdSideseam - 0.125 ' need it here to create styles
        gdCbl = gdSideseam - 0.25
        gdCrotchDepth = (udtMeas.CrotchLength - (udtMeas.HipCir * 0.125)) / 1.95
        giInseam = CInt(gdSideseam - gdCrotchDepth)
        udtMeas.Cf = udtMeas.Cb - 1.5

        udtMeas.BSlope = udtMeas.Cb + 1
        udtMeas.FSlope = udtMeas.BSlope
        udtMeas.FWidth = udtMeas.BWidth - 1

        ' Neck circumference over pi is the neck diameter; the shoulder is half of what remains of
        ' the front width, less 0.625. Example: NeckCir 15 gives 4.775, and FWidth 14 gives (14 -
        ' 4.775) / 2 - 0.625 = 3.9875 before RoundQtr.
        Dim dTemp As Double = udtMeas.NeckCir / 3.14159265358979
        udtMeas.ShLth = ((udtMeas.FWidth - dTemp) / 2) - 0.625
        udtMeas.ShLth = RoundQtr(udtMeas.ShLth)

        ' Thigh is 60% of hip, shoulder-to-wrist 35% of height, and wrist and crotch extensions
        ' are fixed values.
        gdThighCir = udtMeas.HipCir * 0.6
        gdShWrist = udtMeas.Height * 0.35
        gdWristCir = 10

        gdFCrotch = 0.25
        gdBCrotch = 0.5

        ' The shoulder height setting is added to both slopes, so changing it moves front and back
        ' slopes by the same amount.
        gdFSlope = udtMeas.FSlope + udtSetting.ShoulderHeight
        gdBSlope = udtMeas.BSlope + udtSetting.ShoulderHeight

        ' Half of chest plus ease, e.g. chest 38 with ease 4 gives 21; both widths start equal.
        gdBodyWidth = (udtMeas.ChestCir + udtSetting.ChestEase) / 2
        gdSloperBodyWidth = (udtMeas.ChestCir + udtSetting.ChestEase) / 2

        ' Both routines read only udtMeas, so they see the values just set above.
        GetWildCut()
        GetTummyAdjustment()
    End Sub

    ''' <summary>
    ''' Zeroes the per-draw values, names a new style if needed, draws the selected garment
    ''' component, zooms and redraws gActiveCAD, then refreshes the drawing and summaries. Any
    ''' exception is passed to GeneralError with this method's name.
    ''' </summary>
    Friend Sub UpdateStyle()
        Try
            ' gdBicepArmDrop is zero at this point, so every Armdrop assignment below equals
            ' ArmDropSetting alone.
            gdBicepArmDrop = 0
            gdCapIncrement = 0
            giFBodySide = 0
            giBBodySide = 0
            gdBodyWidth = (udtMeas.ChestCir + udtSetting.ChestEase) / 2
            gdSloperBodyWidth = (udtMeas.ChestCir + udtSetting.ChestEase) / 2
            ' Only ease above 3 counts, spread over eight: ease 5 gives 0.25, ease 3 or less gives
            ' 0.
            gdDesignEase = If(udtSetting.ChestEase > 3, (udtSetting.ChestEase - 3) / 8, 0)

            ' A name is built only for a new style with no name yet: lower style text for garment
            ' type 6, upper style text otherwise, then "_" and the garment type text.
            If Not gbLoadStyle And udtStyle.StyleName = "" Then
                Select Case giGarmentType
                    Case 6
                        udtStyle.StyleName = udtStyleText.LStyle & "_" & GetGarmentTypeForStyleName()
                    Case Else
                        udtStyle.StyleName = udtStyleText.UStyle & "_" & GetGarmentTypeForStyleName()
                End Select
            End If

            ' Handles garment types 1, 2, 4, 5, 6 and 9; any other value draws nothing but still
            ' redraws and shows summaries.
            Select Case giGarmentType
                Case 1
                    Select Case udtStyleText.UStyle
                        Case "Fitting Shirt", "Fitting Leotard"
                            udtSetting.Armdrop = gdBicepArmDrop + udtSetting.ArmDropSetting
                            DrawSlopers()
                            ' The zoom is skipped while the armhole or neck tool is in use,
                            ' keeping the current view.
                            If Not gbArmholeFlag And Not gbNeckFlag Then
                                gActiveCAD.ZoomAllTool()
                            End If
                            ' The armhole box shows the arm drop setting scaled by the unit
                            ' factor.
                            cmbArmhole.Text = RoundNum(udtSetting.ArmDropSetting * udtGlobal.dUnits).ToString
                        Case "Fitting Pants"
                            DrawSlopers()
                            If Not gbCrotchToolFlag Then
                                gActiveCAD.ZoomAllTool()
                            End If
                    End Select

                Case 2
                    ' Component 1 draws the body, 3 the body and sleeve and shows gdCapDiff as cap
                    ' ease, 2 the collar (raglan draws body and sleeve first), and 4 a pocket.
                    Select Case giComponentFlag
                        Case 1
                            udtSetting.Armdrop = gdBicepArmDrop + udtSetting.ArmDropSetting
                            DrawShirt()
                        Case 3
                            udtSetting.Armdrop = gdBicepArmDrop + udtSetting.ArmDropSetting
                            DrawShirt()
                            DrawSleeve()
                            If Not gbFullScreenFlag Then
                                lblCapEase.Text = RoundNum(gdCapDiff).ToString
                            End If
                        Case 2
                            If udtStyleText.UStyle = "Raglan" Then
                                DrawShirt()
                                DrawSleeve()
                            End If
                            DrawCollar()
                        Case 4
                            DrawPocket()
                    End Select

                    If Not gbArmholeFlag And Not gbNeckFlag Then
                        gActiveCAD.ZoomAllTool()
                    End If
                    cmbArmhole.Text = RoundNum(udtSetting.ArmDropSetting * udtGlobal.dUnits).ToString

                Case 4
                    Select Case giComponentFlag
                        Case 1
                            udtSetting.Armdrop = gdBicepArmDrop + udtSetting.ArmDropSetting
                            DrawJacket()
                        Case 3
                            udtSetting.Armdrop = gdBicepArmDrop + udtSetting.ArmDropSetting
                            DrawJacket()
                            DrawSleeve()
                            If Not gbFullScreenFlag Then
                                lblCapEase.Text = RoundNum(gdCapDiff).ToString
                            End If
                        Case 2
                            If udtStyleText.UStyle = "Raglan" Then
                                DrawJacket()
                                DrawSleeve()
                            End If

                            DrawCollar()
                        Case 4
                            DrawPocket()
                    End Select

                    If Not gbArmholeFlag And Not gbNeckFlag Then
                        gActiveCAD.ZoomAllTool()
                    End If
                    cmbArmhole.Text = RoundNum(udtSetting.ArmDropSetting * udtGlobal.dUnits).ToString

                ' Unlike shirts and jackets, jumpsuit components 2, 3 and 4 always zoom, and
                ' component 5 zooms unless the crotch tool is in use.
                Case 5
                    Select Case giComponentFlag
                        Case 1
                            udtSetting.Armdrop = gdBicepArmDrop + udtSetting.ArmDropSetting
                            DrawJumpsuit()

                            If Not gbArmholeFlag And Not gbNeckFlag Then
                                gActiveCAD.ZoomAllTool()
                            End If
                        Case 3
                            udtSetting.Armdrop = gdBicepArmDrop + udtSetting.ArmDropSetting
                            DrawJumpsuit()
                            DrawSleeve()
                            If Not gbFullScreenFlag Then
                                lblCapEase.Text = RoundNum(gdCapDiff).ToString
                            End If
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
                        Case 5
                            DrawJumpsuit()
                            If Not gbCrotchToolFlag Then
                                gActiveCAD.ZoomAllTool()
                            End If
                    End Select

                    cmbArmhole.Text = RoundNum(udtSetting.ArmDropSetting * udtGlobal.dUnits).ToString

                Case 6
                    Select Case giComponentFlag
                        Case 5
                            DrawPants()
                        Case 4
                            DrawPocket()
                    End Select
                    If Not gbCrotchToolFlag Then
                        gActiveCAD.ZoomAllTool()
                    End If

                ' The pocket is drawn and zoomed on CAD3, then the component is reset to 1 and
                ' CAD1 restored, so the zoom below acts on CAD1.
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

                    gActiveCAD.ZoomAllTool()
            End Select

            ' Only the crotch and armhole flags are cleared here, so their zoom skip lasts for
            ' this update only.
            gbCrotchToolFlag = False
            gbArmholeFlag = False
            gActiveCAD.RedrawTool()

            ' Each garment type loads its matching drawing; other types load none.
            Select Case giGarmentType
                Case 9
                    GetAccessoriesDrawing()
                Case 1
                    GetSloperDrawing()
                Case 2
                    GetShirtDrawing()
                Case 4
                    GetJacketDrawing()
                Case 5
                    GetJumpsuitDrawing()
                Case 6
                    GetPantsDrawing()
            End Select

            ' Summary 1 is always shown; the measurement summary is left out for accessories.
            DisplaySummaries(1)
            If giGarmentType <> 9 Then
                DisplaySummaries(3) 'Measurements
            End If

        Catch ex As Exception
            ' Reflection supplies the method name passed to GeneralError.
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, ex)

        End Try
    End Sub

    ''' <summary>
    ''' Same reset and dispatch as UpdateStyle, without naming the style, setting the armhole box,
    ''' loading drawings or summaries; the only label update is cap ease for shirt sleeves. The zoom
    ''' at the end always runs.
    ''' </summary>
    Friend Sub UpdateDesignerPatterns()
        Dim sHTMLFile As String = gsSystemPath & "\Contents\HTML\Summary.htm"

        Try
            gdBicepArmDrop = 0
            gdCapIncrement = 0
            giFBodySide = 0
            giBBodySide = 0
            gdBodyWidth = (udtMeas.ChestCir + udtSetting.ChestEase) / 2
            gdSloperBodyWidth = (udtMeas.ChestCir + udtSetting.ChestEase) / 2

            gdDesignEase = If(udtSetting.ChestEase > 3, (udtSetting.ChestEase - 3) / 8, 0)

            Select Case giGarmentType
                ' Fitting Pants skips the arm drop; every other sloper style sets it before
                ' drawing.
                Case 1
                    Select Case udtStyleText.UStyle
                        Case "Fitting Pants"
                            DrawSlopers()
                        Case Else
                            udtSetting.Armdrop = gdBicepArmDrop + udtSetting.ArmDropSetting
                            DrawSlopers()
                    End Select

                Case 2
                    Select Case giComponentFlag
                        Case 1
                            udtSetting.Armdrop = gdBicepArmDrop + udtSetting.ArmDropSetting
                            DrawShirt()
                        Case 3
                            udtSetting.Armdrop = gdBicepArmDrop + udtSetting.ArmDropSetting
                            DrawShirt()
                            DrawSleeve()
                            If Not gbFullScreenFlag Then
                                lblCapEase.Text = RoundNum(gdCapDiff).ToString
                            End If
                        Case 2
                            If udtStyleText.UStyle = "Raglan" Then
                                DrawShirt()
                                DrawSleeve()
                            End If
                            DrawCollar()
                        Case 4
                            DrawPocket()
                    End Select
                Case 4
                    Select Case giComponentFlag
                        Case 1
                            udtSetting.Armdrop = gdBicepArmDrop + udtSetting.ArmDropSetting
                            DrawJacket()
                        Case 3
                            udtSetting.Armdrop = gdBicepArmDrop + udtSetting.ArmDropSetting
                            DrawJacket()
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

                Case 5
                    Select Case giComponentFlag
                        Case 1
                            udtSetting.Armdrop = gdBicepArmDrop + udtSetting.ArmDropSetting
                            DrawJumpsuit()
                        Case 3
                            udtSetting.Armdrop = gdBicepArmDrop + udtSetting.ArmDropSetting
                            DrawJumpsuit()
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
                            DrawJumpsuit()
                    End Select

                Case 6
                    Select Case giComponentFlag
                        Case 5
                            DrawPants()
                        Case 4
                            DrawPocket()
                    End Select

                Case 9
                    Select Case giComponentFlag
                        Case 4
                            ' As in UpdateStyle, CAD1 is active again before the final zoom and
                            ' redraw.
                            gActiveCAD = CAD3
                            DrawPocket()
                            CAD3.ZoomAllTool()
                            giComponentFlag = 1
                            gActiveCAD = CAD1
                        Case Else
                            DrawAccessories()
                    End Select

            End Select

            gActiveCAD.ZoomAllTool()
            gActiveCAD.RedrawTool()

        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, ex)

        End Try

    End Sub

    ''' <summary>
    ''' Counts layers that still hold data after the print form's CAD control has had its blocks
    ''' exploded and unused symbol definitions unloaded. The explode changes the control's contents,
    ''' not just a copy of the result.
    ''' </summary>
    Friend Function GetPatternCount() As Integer
        Dim bCheck As Boolean
        Dim iLayer As Integer
        Dim iCount As Integer = 0
        Dim cTempCad As CADEngine.NET.CADControl

        cTempCad = frmPrint.CADAll

        cTempCad.SelectAll()
        cTempCad.ExplodeTool()
        cTempCad.UnloadUnusedSymbolDefinitions()
        cTempCad.DeSelectAll()

        ' Layers 0 to 200 are checked, 201 in all; data on higher layers is not counted.
        For iLayer = 0 To 200
            bCheck = cTempCad.GetLayerHasData(iLayer)
            If bCheck Then
                iCount = iCount + 1
            End If
        Next
        Return iCount
    End Function

    ''' <summary>
    ''' Explodes and purges the print form's CAD control, walks every entity looking for pattern
    ''' texts, then runs CreateBlocks on the same control. Errors go to GeneralError.
    ''' </summary>
    Friend Sub GetPatternNames()
        Dim iPosR As Integer
        Dim iCount As Integer
        Dim slyr As Long
        Dim lnKind As Long
        Dim sText As String
        Dim sString As String
        Dim sReverseString As String
        Dim bCheck As Boolean
        Dim cTempCad As CADEngine.NET.CADControl

        cTempCad = frmPrint.CADAll
        Try
            cTempCad.SelectAll()
            cTempCad.ExplodeTool()
            cTempCad.UnloadUnusedSymbolDefinitions()
            cTempCad.PurgeErased()

            ' Everything is selected again after the purge so the walk covers the entities that
            ' remain; FirstSelected fills slyr with the first one and returns False when none is
            ' selected.
            bCheck = cTempCad.SelectAll()
            bCheck = cTempCad.FirstSelected(slyr)

            Do While bCheck
                lnKind = cTempCad.GetKind(slyr)
                ' Only text entities are read; all other kinds are skipped.
                If lnKind = ePText Then
                    sText = cTempCad.GetTextString(slyr)

                    ' Only texts that contain "Pattern:" are processed. The match ignores case.
                    iPosR = InStr(sText, "Pattern:", CompareMethod.Text)
                    If iPosR <> 0 Then
                        sString = sText
                        sReverseString = StrReverse(sString)
                        ' This keeps what follows the last colon, minus one character. Example:
                        ' "Size: M" reverses to "M :eziS", the colon is at 3, 3 - 2 = 1, and the
                        ' result is "M". A text ending in its colon gives -1 here, which is taken as 0,
                        ' so the result is empty and the walk goes on.
                        iPosR = (InStr(1, sReverseString, ":") - 2)
                        sString = StrReverse(Microsoft.VisualBasic.Left(sReverseString, Math.Max(iPosR, 0)))

                        iCount = iCount + 1
                        sText = ""
                    End If
                End If

                ' The walk ends when NextSelected returns False.
                bCheck = cTempCad.NextSelected(slyr)
            Loop
            ' Blocks are rebuilt only after the whole walk finishes.
            CreateBlocks(cTempCad)

        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, ex)

        End Try
    End Sub

    ''' <summary>
    ''' Sets the tummy adjustment to half the amount by which waist exceeds chest, e.g. waist 40 and
    ''' chest 36 give 2; otherwise 0. The setting is overwritten with the default in both cases.
    ''' </summary>
    Friend Sub GetTummyAdjustment()
        If udtMeas.WaistCir > udtMeas.ChestCir Then
            udtDefault.TummyAdj = (udtMeas.WaistCir - udtMeas.ChestCir) / 2
            udtSetting.TummyAdj = udtDefault.TummyAdj
        Else
            udtDefault.TummyAdj = 0
            udtSetting.TummyAdj = udtDefault.TummyAdj
        End If
    End Sub

    ''' <summary>
    ''' Picks the angle by hip band: below 35 gives 4, then 5, 6 and 7 for each 5-unit band, and 50
    ''' or more gives 8.25; for example hip 42 gives 6.
    ''' </summary>
    Friend Sub GetWildCut()
        If udtMeas.HipCir < 35 Then
            gdWildCutAngle = 4
        ElseIf udtMeas.HipCir >= 35 And udtMeas.HipCir < 40 Then
            gdWildCutAngle = 5
        ElseIf udtMeas.HipCir >= 40 And udtMeas.HipCir < 45 Then
            gdWildCutAngle = 6
        ElseIf udtMeas.HipCir >= 45 And udtMeas.HipCir < 50 Then
            gdWildCutAngle = 7
        ElseIf udtMeas.HipCir >= 50 Then
            gdWildCutAngle = 8.25
        End If
    End Sub

    ''' <summary>
    ''' Returns False only for the listed shirt, jacket and jumpsuit styles whose SleeveStyle is
    ''' below 1; every other style and every other garment type returns True.
    ''' </summary>
    Friend Function CheckForSleeve() As Boolean
        Select Case giGarmentType
            Case 2
                Select Case udtStyleText.UStyle
                    Case "Classic", "Dress Shirt"
                        If udtStyle.SleeveStyle < 1 Then
                            CheckForSleeve = False
                        Else
                            CheckForSleeve = True
                        End If
                    Case Else
                        CheckForSleeve = True
                End Select
            Case 4
                Select Case udtStyleText.UStyle
                    Case "Classic", "Box", "Blazer", "Bolero", "Panel", "Peplum"
                        If udtStyle.SleeveStyle < 1 Then
                            CheckForSleeve = False
                        Else
                            CheckForSleeve = True
                        End If
                    Case Else
                        CheckForSleeve = True
                End Select
            Case 5
                Select Case udtStyleText.UStyle
                    Case "Classic"
                        If udtStyle.SleeveStyle < 1 Then
                            CheckForSleeve = False
                        Else
                            CheckForSleeve = True
                        End If
                    Case Else
                        CheckForSleeve = True
                End Select
            Case Else
                CheckForSleeve = True
        End Select
    End Function


End Module
