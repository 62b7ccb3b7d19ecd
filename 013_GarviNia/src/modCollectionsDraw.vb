''' <summary>
''' Regenerates the on-screen pattern for the selected collection and then refreshes the view and
''' summaries. Each update sub first resets the shared globals for body width, ease, arm drop and
''' body sides, then branches on udtStyle.CollectionName to the matching Draw routine. After that it
''' clears the crotch and armhole tool flags, redraws the CAD view and calls the matching
''' Get…Drawing routine. For PMB05–PMB08, giComponentFlag picks the body, sleeve, collar or pocket
''' piece to draw. For the sleeve, the bodice may be redrawn with a deeper armhole until the
''' chest-contour check clears.
''' </summary>
Module modCollectionsDraw

#Region "Draw Flowsheet Collections Pattern - MODULE WIDE VARS"


#End Region

#Region "DrawFlowsheetPattern - PROCEDURES"

    'Historic Drawing Code
    Friend Sub UpdateHistoricStyle()
        Try
            'this line marks the begin of pattern Historic
            'variables that need to be reset between updates
            gdBicepArmDrop = 0
            ' These globals are cleared so values from the previous update do not carry into this
            ' one.
            gdCapIncrement = 0
            giFBodySide = 0
            giBBodySide = 0
            ' Half the eased chest gives the panel width, e.g. ChestCir 36 plus ChestEase 5 gives
            ' 20.5.
            gdBodyWidth = (udtMeas.ChestCir + udtSetting.ChestEase) / 2
            gdSloperBodyWidth = (udtMeas.ChestCir + udtSetting.ChestEase) / 2
            If udtSetting.ChestEase > 3 Then
                ' Only ease above 3 counts as design ease, spread over eight, e.g. ease 5 gives
                ' 0.25 and ease 3 or less gives 0.
                gdDesignEase = (udtSetting.ChestEase - 3) / 8
            Else
                gdDesignEase = 0
            End If
            ' gdBicepArmDrop was just zeroed, so Armdrop starts out equal to ArmDropSetting.
            udtSetting.Armdrop = gdBicepArmDrop + udtSetting.ArmDropSetting
            Select Case udtStyle.CollectionName

                Case "PMB01"
                    DrawPMB01()
                Case "PMB02"
                    DrawPMB02()
                Case "PMB03"
                    DrawPMB03()
                Case "PMB04"
                    DrawPMB04()
            End Select
            ' The zoom is skipped while the armhole tool is active, so the user's current view is
            ' kept.
            If gbArmholeFlag = False Then
                gActiveCAD.ZoomAllTool()
            End If
            ' Both tool flags are cleared after drawing, so the next update starts with zoom
            ' enabled.
            gbCrotchToolFlag = False
            gbArmholeFlag = False
            gActiveCAD.RedrawTool()
            ' The Get routines run after RedrawTool, so they work on the freshly drawn pattern; a
            ' collection name matched by no case draws and gets nothing.
            Select Case udtStyle.CollectionName

                Case "PMB01"
                    GetPMB01Drawing()
                Case "PMB02"
                    GetPMB02Drawing()
                Case "PMB03"
                    GetPMB03Drawing()
                Case "PMB04"
                    GetPMB04Drawing()
            End Select
            'Display Pattern Factor SImple + modifier
            DisplaySummaries(1)
            ' Summary 1 is always shown; summary 3 is skipped for garment type 9.
            If giGarmentType <> 9 Then
                DisplaySummaries(3)
            End If

        Catch ex As Exception
            ' Any error is reported through GeneralError under this method's name rather than
            ' being raised to the caller.
            Dim StrMethodName As String = System.Reflection.MethodInfo.GetCurrentMethod.Name
            GeneralError(StrMethodName, ex)
        End Try
    End Sub
    'Collections Drawing Code
    Friend Sub UpdateCollectionsStyle()
        ' The flag is never assigned before use, so it starts False; CalcArmhole is the only call
        ' it is passed to.
        Dim bVisualizeChestContour As Boolean
        Try
            'this line marks the begin of pattern Collection
            'variables that need to be reset between updates
            gdBicepArmDrop = 0
            gdCapIncrement = 0
            giFBodySide = 0
            giBBodySide = 0
            gdBodyWidth = (udtMeas.ChestCir + udtSetting.ChestEase) / 2
            gdSloperBodyWidth = (udtMeas.ChestCir + udtSetting.ChestEase) / 2
            If udtSetting.ChestEase > 3 Then
                gdDesignEase = (udtSetting.ChestEase - 3) / 8
            Else
                gdDesignEase = 0
            End If
            udtSetting.Armdrop = gdBicepArmDrop + udtSetting.ArmDropSetting
            Select Case udtStyle.CollectionName

                Case "PMB05"
                    ' Component 3 draws the sleeve, 2 the collar and 4 the pocket, and any other
                    ' value draws the body.
                    Select Case giComponentFlag
                        Case 3
                            ' The bodice is drawn again before the sleeve, so the sleeve cap is
                            ' fitted to the current armhole.
                            udtSetting.Armdrop = gdBicepArmDrop + udtSetting.ArmDropSetting
                            DrawPMB05()
                            Select Case udtStyle.SleeveStyle
                                ' Only these sleeve styles get the armhole check; every other
                                ' style uses the armhole as first drawn.
                                Case 2, 3, 4, 5, 6, 7, 9, 10, 14, 18, 22, 23, 26, 31, 46, 47
                                    CalcArmhole(bVisualizeChestContour)
                                    ' Each pass lowers the armhole by 0.125 and redraws it until
                                    ' the flag is False or Armdrop passes 4. For example, an
                                    ' ArmDropSetting of 3.5 allows at most five passes, ending at
                                    ' 4.125.
                                    Do Until bVisualizeChestContour = False Or udtSetting.Armdrop > 4
                                        udtSetting.Armdrop = udtSetting.Armdrop + 0.125
                                        ' The stepped drop is also kept in gdBicepArmDrop, since
                                        ' the other drawing routines read that global.
                                        gdBicepArmDrop = udtSetting.Armdrop
                                        DrawPMB05()
                                        CalcArmhole(bVisualizeChestContour)
                                    Loop
                                Case Else
                            End Select
                            CollectionsDrawSleeve()
                            If gbFullScreenFlag = False Then
                                ' In full-screen mode the cap-ease label is left as it was.
                                lblCapEase.Text = gdCapDiff.ToString()
                            End If
                        Case 2
                            CollectionsDrawCollar()
                        Case 4
                            CollectionsDrawPocket()
                        Case Else
                            DrawPMB05()
                    End Select

                Case "PMB06"
                    Select Case giComponentFlag
                        ' PMB06 has no sleeve or collar branch, so every flag other than 4 draws
                        ' the body.
                        Case 4
                            CollectionsDrawPocket()
                        Case Else
                            DrawPMB06()
                    End Select

                Case "PMB07"
                    Select Case giComponentFlag
                        Case 3
                            udtSetting.Armdrop = gdBicepArmDrop + udtSetting.ArmDropSetting
                            DrawPMB07()
                            Select Case udtStyle.SleeveStyle
                                Case 2, 3, 4, 5, 6, 7, 9, 10, 14, 18, 22, 23, 26, 31, 46, 47
                                    CalcArmhole(bVisualizeChestContour)
                                    Do Until bVisualizeChestContour = False Or udtSetting.Armdrop > 4
                                        udtSetting.Armdrop = udtSetting.Armdrop + 0.125
                                        gdBicepArmDrop = udtSetting.Armdrop
                                        DrawPMB07()
                                        CalcArmhole(bVisualizeChestContour)
                                    Loop
                                Case Else
                            End Select
                            CollectionsDrawSleeve()
                            If gbFullScreenFlag = False Then
                                lblCapEase.Text = gdCapDiff.ToString()
                            End If
                        Case 2
                            CollectionsDrawCollar()
                        Case 4
                            CollectionsDrawPocket()
                        Case Else
                            DrawPMB07()
                    End Select

                Case "PMB08"
                    Select Case giComponentFlag
                        Case 3
                            udtSetting.Armdrop = gdBicepArmDrop + udtSetting.ArmDropSetting
                            DrawPMB08()
                            Select Case udtStyle.SleeveStyle
                                Case 2, 3, 4, 5, 6, 7, 9, 10, 14, 18, 22, 23, 26, 31, 46, 47
                                    CalcArmhole(bVisualizeChestContour)
                                    Do Until bVisualizeChestContour = False Or udtSetting.Armdrop > 4
                                        udtSetting.Armdrop = udtSetting.Armdrop + 0.125
                                        gdBicepArmDrop = udtSetting.Armdrop
                                        DrawPMB08()
                                        CalcArmhole(bVisualizeChestContour)
                                    Loop
                                Case Else
                            End Select
                            ' The pants styles draw no sleeve but still run the armhole loop and
                            ' update the cap-ease label.
                            Select Case udtStyleText.UStyle
                                Case "Churidaar Pants", "Salwaar Pants"
                                Case Else
                                    CollectionsDrawSleeve()
                            End Select
                            If gbFullScreenFlag = False Then
                                lblCapEase.Text = gdCapDiff.ToString()
                            End If
                        Case 2
                            ' For the pants styles no collar is drawn and nothing else is drawn in
                            ' its place.
                            Select Case udtStyleText.UStyle
                                Case "Churidaar Pants", "Salwaar Pants"
                                Case Else
                                    CollectionsDrawCollar()
                            End Select
                        Case 4
                            CollectionsDrawPocket()
                        Case Else
                            DrawPMB08()
                    End Select
            End Select
            ' From here on the flow matches the first sub: zoom unless the armhole tool is on,
            ' clear the flags, redraw, then collect the drawing for the collection.
            If gbArmholeFlag = False Then
                gActiveCAD.ZoomAllTool()
            End If
            gbCrotchToolFlag = False
            gbArmholeFlag = False
            gActiveCAD.RedrawTool()
            Select Case udtStyle.CollectionName
                Case "PMB05"
                    GetPMB05Drawing()
                Case "PMB06"
                    GetPMB06Drawing()
                Case "PMB07"
                    GetPMB07Drawing()
                Case "PMB08"
                    GetPMB08Drawing()
            End Select
            'Display Pattern Factor SImple + modifier
            DisplaySummaries(1)
            ' As above, garment type 9 gets only the first summary.
            If giGarmentType <> 9 Then
                DisplaySummaries(3)
            End If


        Catch ex As Exception
            Dim StrMethodName As String = System.Reflection.MethodInfo.GetCurrentMethod.Name
            GeneralError(StrMethodName, ex)
        End Try
    End Sub

#End Region

End Module
