' 004's copy of 005's modDraw: UpdateStyle drafts the Women's Bodywear families (foundation and activewear
' in place of 005's tops, dresses, jackets, jumpsuits, infants and toddlers; slopers, pants, skirts,
' swimwear and accessories as 005).
Friend Module modDraw
    'this function calls the Show form functions according to what the
    'current form contains. Then, it calls the DrawBlouse Procedure to draw
    'the current garment.
    Friend Sub CreateStyle()

        ' Print and Save only display an existing style, so measurements are recomputed only when
        ' coming from other forms.
        If gsFormFlag <> "frmPrint" And gsFormFlag <> "frmSave" Then
            SetInitialMeasurements()
        End If

        ' The form that raised the call is disposed before the next form is chosen and shown.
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

        'this is used when you are looking at Block/Sew Analysis, Conversion
        'when you try to change forms
        If gsPrevFormLoadedFlag = "" Then
            UnloadForms()
        End If

        If gsPrevFormLoadedFlag = "frmSave" Then
            'GetFormNameForCreateStyle
            gsPrevFormLoadedFlag = modLIBStartUp.GetFormNameForCreateStyle()
        End If

        'default welcome form if it's not one of the forms in Read-Mode
        Select Case gsFormFlag
            ' These read-mode garment forms stay current. Any other flag, including Measure, Print
            ' and Save, sends the user to the Welcome form.
            Case "frmSlopers", "frmBlouses", "frmDresses", "frmJackets", "frmJumpsuits", "frmPants", "frmSwimwear", "frmSkirts", "frmInfants", "frmAccessories"
            Case Else
                gsFormFlag = "frmWelcome"
        End Select

        ShowForm()

        ' Set after ShowForm, so this form choice does not change which form is shown now, only
        ' the next call's previous-form logic.
        If gbInfantChart = True Then
            gsPrevFormLoadedFlag = "frmInfants"
        End If

    End Sub

    'this procedure calls the Sleeve-type procedures to draw the sleeve
    'according to the current type of sleeve. The armhole depends on the type
    'of sleeve. It also calls the Collar procedure to draw the collar. It also
    'updates the Measure drawing according to this new measurements
    Friend Sub UpdateStyle()
        Dim bCalcFlag As Boolean

        Try
            gActiveCAD.Visible = False

            ' Reset before any drawing so the first pass draws at the user's ArmDropSetting alone,
            ' and not on top of a drop left over from the previous update.
            gdBicepArmDrop = 0 'tool sets this flag
            gdCapIncrement = 0
            giFBodySide = 0
            giBBodySide = 0

            gdBodyWidth = ((udtMeas.ChestCir + udtSetting.ChestEase) / 2)
            gdSloperBodyWidth = ((udtMeas.ChestCir + udtSetting.ChestEase) / 2)

            If udtSetting.ChestEase > 3 Then
                ' Only ease beyond 3 counts as design ease, spread over eight. For example,
                ' ChestEase 5 gives (5 - 3) / 8 = 0.25.
                gdDesignEase = (udtSetting.ChestEase - 3) / 8 'chest widened by 1/4
            Else
                gdDesignEase = 0
            End If

            ' A name is made only for a new style that has none yet, so a loaded style or one the
            ' user has named keeps its name. Types 6 and 8 take the lower-style text, all others
            ' the upper-style text.
            If gbLoadStyle = False And udtStyle.StyleName = "" Then
                Select Case giGarmentType
                    Case 6, 8
                        udtStyle.StyleName = udtStyleText.LStyle & "_" & GetGarmentTypeForStyleName()
                    Case Else
                        udtStyle.StyleName = udtStyleText.UStyle & "_" & GetGarmentTypeForStyleName()
                End Select
            End If

            Select Case giGarmentType
                Case 1  'Slopers
                    Select Case udtStyleText.UStyle
                        Case "Fitting Top", "Fitting Leotard"
                            udtSetting.Armdrop = gdBicepArmDrop + udtSetting.ArmDropSetting
                            DrawSlopers()
                            CalcArmhole(bCalcFlag)

                            ' Each pass lowers the armhole by 1/8 and redraws until CalcArmhole
                            ' clears the flag or the drop passes 4. From a setting of 1 that is at
                            ' most 25 redraws, and the last one drawn is at 4.125.
                            Do While bCalcFlag = True And udtSetting.Armdrop <= 4
                                udtSetting.Armdrop += 1 / 8
                                ' gdBicepArmDrop takes the whole drop, not the 1/8 step, so the
                                ' next UpdateStyle starts from the lowered armhole only if it
                                ' skips the reset to zero above.
                                gdBicepArmDrop = udtSetting.Armdrop
                                DrawSlopers()
                                CalcArmhole(bCalcFlag)
                            Loop

                            If gbArmholeFlag = False And gbNeckFlag = False Then
                                gActiveCAD.ZoomAllTool()
                            End If
                            ' The combo box shows the user's setting converted to display units,
                            ' not the lowered drop the loop settled on.
                            cmbArmhole.Text = (RoundNum(udtSetting.ArmDropSetting * udtGlobal.dUnits)).ToString()    'back to round value
                        Case "Fitting Pants"
                            DrawSlopers()
                            If gbCrotchToolFlag = False Then
                                gActiveCAD.ZoomAllTool()
                            End If
                        Case "Fitting Skirt", "Fitting Bra"
                            DrawSlopers()
                            gActiveCAD.ZoomAllTool()
                    End Select
                Case 10 'Foundation
                    DrawFoundation()
                    gActiveCAD.ZoomAllTool()
                Case 11 'Activewear
                    ' The tab picks the component (giComponentFlag), as for the other tops; the
                    ' bodice, leotard, bodysuit and their skirt or pant pieces are DrawActivewear's.
                    Select Case giComponentFlag
                        Case 3 'Sleeve
                            udtSetting.Armdrop = gdBicepArmDrop + udtSetting.ArmDropSetting
                            DrawActivewear()
                            DrawSleeve()
                        Case 2 'Collar
                            DrawCollar()
                        Case 4  'Pocket
                            DrawPocket()
                        Case Else
                            udtSetting.Armdrop = gdBicepArmDrop + udtSetting.ArmDropSetting
                            DrawActivewear()
                    End Select
                    If gbArmholeFlag = False And gbNeckFlag = False Then
                        gActiveCAD.ZoomAllTool()
                    End If
                Case 6  'Pants
                    Select Case giComponentFlag
                        Case 5 'Pants
                            DrawPants()
                        Case 4
                            DrawPocket()
                    End Select
                    If gbCrotchToolFlag = False Then
                        gActiveCAD.ZoomAllTool()
                    End If
                Case 8  'Skirts
                    Select Case giComponentFlag
                        Case 5 'Pants
                            DrawSkirt()
                        Case 4 'Pockets
                            DrawPocket()
                    End Select
                    gActiveCAD.ZoomAllTool()
                Case 12 'Swimwear
                    DrawSwimwear()
                    gActiveCAD.ZoomAllTool()
                Case 9
                    Select Case giComponentFlag
                        Case 4
                            ' Accessory pockets are always drawn on CAD3. Afterwards gActiveCAD
                            ' goes back to CAD1 and the component back to 1, so the next update
                            ' draws the main piece.
                            gActiveCAD = CAD3
                            DrawPocket() 'always go to CAD3
                            CAD3.ZoomAllTool()
                            giComponentFlag = 1
                            gActiveCAD = CAD1
                        Case Else
                            DrawAccessories()
                    End Select
                    ' By this point gActiveCAD is CAD1 again after a pocket, so this zooms CAD1,
                    ' not CAD3.
                    gActiveCAD.ZoomAllTool()

                Case Else
            End Select
            ' Tool flags last for one update only, so the next update zooms again. gbNeckFlag is
            ' not cleared here. If a draw throws, these lines are skipped and the flags stay set.
            gbCrotchToolFlag = False
            gbArmholeFlag = False
            ' The drawing refresh and summaries run only after every piece is drafted, so they
            ' reflect the final armhole.
            gActiveCAD.RedrawTool()
            Select Case giGarmentType
                Case 1
                    GetSloperDrawing()
                Case 6
                    GetPantsDrawing()
                Case 8
                    GetSkirtDrawing()
                Case 12
                    GetSwimwearDrawing()
                Case 10
                    GetFoundationDrawing()
                Case 11
                    GetActivewearDrawing()
                Case 9
                    GetAccessoriesDrawing()
            End Select

            DisplaySummaries(eUnits.eCount)
            ' Accessories show only count summaries, no time summary.
            If giGarmentType <> 9 Then
                DisplaySummaries(eUnits.eTime)
            End If

        Catch ex As Exception
            ' Any failure in drafting is reported under this method's name, and the rest of the
            ' update is skipped.
            Dim strMethodName As String = System.Reflection.MethodBase.GetCurrentMethod.Name()
            GeneralError(strMethodName, ex)
        End Try
    End Sub

    Friend Sub GetPatternNames()
        Dim iCount As Integer
        Dim lEntity As Long, lKind As Long
        Dim bEntFlag As Boolean
        Dim strText As String, strName As String, strExtName As String

        With frmPrint.CADAll
            Try
                .SelectAll()
                ' Blocks are exploded and unused definitions purged first, so text held inside
                ' blocks becomes separate entities the loop below can read.
                .ExplodeTool()
                .UnloadUnusedSymbolDefinitions() 'Get rid of unused definitions
                .PurgeErased()

                bEntFlag = .SelectAll
                bEntFlag = .FirstSelected(lEntity)

                Do Until bEntFlag = False
                    lKind = .GetKind(lEntity)
                    If lKind = eDrawingType.eText Then 'Text Entity
                        strText = .GetTextString(lEntity)
                        'Check if it is a pattern name
                        If InStr(strText, "Pattern:", CompareMethod.Text) <> 0 Then
                            ' The text is reversed to find the last colon. Left drops one extra
                            ' character, normally the space after the colon. For example, "Name:
                            ' Front" reverses to "tnorF :emaN", the colon is at 7, Left gives 5
                            ' characters, and reversing back gives "Front". Text with no colon
                            ' gives a negative length, which throws and ends the loop through the
                            ' Catch.
                            strName = StrReverse(strText)
                            strExtName = StrReverse(Left(strName, InStr(1, strName, ":") - 2))
                            iCount += 1
                            strText = ""
                        End If
                    End If
                    bEntFlag = .NextSelected(lEntity)
                Loop
                ' Runs on the exploded drawing, after the text scan.
                CreateBlocks(frmPrint.CADAll) 'Create blocks from imported PatScan
            Catch ex As Exception
                Dim strMethodName As String = System.Reflection.MethodBase.GetCurrentMethod.Name()
                GeneralError(strMethodName, ex)
            End Try
        End With
    End Sub

    Friend Sub GetWildCut()
        ' Hip bands 5 wide, each with an inclusive lower bound. For example, 40 gives 6 and 39.9
        ' gives 5.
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
    ''' Every caller gets True. No sleeve check is made here.
    ''' </summary>
    Friend Function CheckForSleeve() As Boolean
        CheckForSleeve = True
    End Function

End Module
