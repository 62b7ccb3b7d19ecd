' modPantsNavigation routines of modPantsNavigation.vb that 004 also compile (linked).

Partial Module modPantsNavigation

    ''' <summary>
    ''' Sets crotch cut buttons 1 to 3 all to the same enabled state and leaves any button at index
    ''' 0 untouched.
    ''' </summary>
    Friend Sub EnablePantsCrotchCut(ByVal bEnabled As Boolean)
        CrotchCutBtns(1).Enabled = bEnabled
        CrotchCutBtns(2).Enabled = bEnabled
        CrotchCutBtns(3).Enabled = bEnabled
        ' When a saved style is being loaded (gbLoadStyle True), the stored crotch cut is kept;
        ' otherwise, disabling the buttons resets the choice to button 1 and its label text, so no
        ' disabled button stays selected.
        If gbLoadStyle = False And bEnabled = False Then
            udtStyle.CrotchCut = 1
            udtStyleText.CrotchCut = "Slack Cut"
            CrotchCutBtns(udtStyle.CrotchCut).Checked = True
        End If
    End Sub

    ''' <summary>
    ''' The order of steps matters: the hemline buttons are first set as a group by leg style, and
    ''' later blocks then switch off single buttons. Every leg style from 1 to 5 calls
    ''' EnablePantsHemlines, which resets the hemline to 0 when no style is loading. Other leg style
    ''' values skip the hemline step and leave cmbHemCir as it was.
    ''' </summary>
    Friend Sub SetPantHemlinesByLegStyle()
        Try
            Call EnableLengthOptions(True)

            ' Leg style 4 enables every hemline button, 1 and 2 enable all but 14, and 3 and 5
            ' disable them all. With leg style 2 and hemline 14, for example, the hemline falls
            ' back to 0 and its text is read from button 0's caption. A seated figure still forces
            ' all buttons off inside EnablePantsHemlines.
            Select Case udtStyle.PantLegStyle
                Case 4
                    Call EnablePantsHemlines(True)
                Case 1, 2
                    Call EnablePantsHemlines(True)
                    PantHemBtns(14).Enabled = False
                    If udtStyle.PantsHemline = 14 Then
                        udtStyle.PantsHemline = 0
                        udtStyleText.PantsHemline = PantHemBtns(udtStyle.PantsHemline).Text
                        PantHemBtns(udtStyle.PantsHemline).Checked = True
                    End If
                Case 3, 5
                    Call EnablePantsHemlines(False)
            End Select

            Select Case udtStyle.PantLegStyle
                Case 1, 2, 5
                    cmbHemCir.Enabled = True
                Case 3, 4
                    cmbHemCir.Enabled = False
            End Select

            ' Knee width and depth stay usable only for leg styles 1, 3 and 5 when the lower style
            ' is not in the list. Every other leg style disables them.
            Select Case udtStyle.PantLegStyle
                Case 1, 3, 5
                    Select Case udtStyleText.LStyle
                        Case "No Sideseam", "Boyfriend", "No Ss Boyfriend", "Culottes", "Side Placket", "Dojo Pants", "Sweat Pants", "Panel", "Tiered", "Work Out", "Wrap Pants", "Tights", "Running Shorts", "Briefs", "Boxers", "Bloomers", "Tap Shorts"
                            cmbKneeWidth.Enabled = False
                            cmbKneeDepth.Enabled = False
                        Case Else
                            cmbKneeWidth.Enabled = True
                            cmbKneeDepth.Enabled = True
                    End Select
                Case Else
                    cmbKneeWidth.Enabled = False
                    cmbKneeDepth.Enabled = False
            End Select

            ' Leg style 4 always disables the hip controls. Otherwise a shorter style list than
            ' the knee one applies: Tiered, Running Shorts, Briefs, Boxers, Bloomers and Tap
            ' Shorts keep hip depth and shape enabled.
            If udtStyle.PantLegStyle = 4 Then
                cmbHipDepth.Enabled = False
                cmbHipShape.Enabled = False
            Else
                Select Case udtStyleText.LStyle
                    Case "No Sideseam", "Boyfriend", "No Ss Boyfriend", "Culottes", "Side Placket", "Dojo Pants", "Sweat Pants", "Panel", "Work Out", "Wrap Pants", "Tights"
                        cmbHipDepth.Enabled = False
                        cmbHipShape.Enabled = False
                    Case Else
                        cmbHipDepth.Enabled = True
                        cmbHipShape.Enabled = True
                End Select
            End If

            ' Flare is cleared first so that only leg styles 3 and 5 end with it enabled, whatever
            ' its earlier state.
            cmbPantFlare.Enabled = False
            If udtStyle.PantLegStyle = 3 Or udtStyle.PantLegStyle = 5 Then cmbPantFlare.Enabled = True
            ' Cuff width is only ever switched on here, never off. After EnablePantsHemlines runs
            ' outside a style load the hemline is already 0, so this line mainly takes effect
            ' while a saved style loads.
            If udtStyle.PantsHemline = 5 Then cmbCuffWidth.Enabled = True

            ' For leg styles 1, 2 and 4, four lower darts or the Princess style rule out hemlines
            ' 1 and 5. A selection of either falls back to 0, "None".
            Select Case udtStyle.PantLegStyle
                Case 1, 2, 4
                    If udtStyle.LDarts = 4 Or udtStyleText.LStyle = "Princess" Then
                        Call EnablePantsHemlines(True)
                        PantHemBtns(1).Enabled = False
                        PantHemBtns(5).Enabled = False
                        Select Case udtStyle.PantsHemline
                            Case 1, 5
                                udtStyle.PantsHemline = 0
                                udtStyleText.PantsHemline = "None"
                                PantHemBtns(udtStyle.PantsHemline).Checked = True
                        End Select
                    End If
            End Select

        Catch ex As Exception
            ' Errors are reported under this method's own name and the method then returns, so any
            ' remaining control updates are skipped.
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod.Name
            Call GeneralError(sProcName, ex)
            Exit Sub
        End Try
    End Sub

    ''' <summary>
    ''' Only buttons 0 to 11 and 14 are driven by the flag; 12 and 13 are left as they are. The
    ''' lower style, the skort panel and Princess or four darts then remove choices one after
    ''' another, so a later block can override an earlier one.
    ''' </summary>
    Friend Sub EnablePantsHemlines(ByVal bEnabled As Boolean)
        Try
            ' A seated figure turns the whole group off even when a caller asks for True.
            If udtMeas.SeatedFigure = True Then bEnabled = False

            PantHemBtns(0).Enabled = bEnabled
            PantHemBtns(1).Enabled = bEnabled
            PantHemBtns(2).Enabled = bEnabled
            PantHemBtns(3).Enabled = bEnabled
            PantHemBtns(4).Enabled = bEnabled
            PantHemBtns(5).Enabled = bEnabled
            PantHemBtns(6).Enabled = bEnabled
            PantHemBtns(7).Enabled = bEnabled
            PantHemBtns(8).Enabled = bEnabled
            PantHemBtns(9).Enabled = bEnabled
            PantHemBtns(10).Enabled = bEnabled
            PantHemBtns(11).Enabled = bEnabled
            PantHemBtns(14).Enabled = bEnabled

            ' Each style turns off the hemlines it cannot take. If the current hemline is among
            ' them, it drops back to button 0 with the text "None".
            Select Case udtStyleText.LStyle
                Case "Boyfriend", "No Ss Boyfriend"
                    PantHemBtns(1).Enabled = False
                    Select Case udtStyle.PantsHemline
                        Case 1
                            udtStyle.PantsHemline = 0
                            udtStyleText.PantsHemline = "None"
                            PantHemBtns(udtStyle.PantsHemline).Checked = True
                    End Select
                ' Sweat Pants sets each of its buttons explicitly, so the result ignores bEnabled
                ' and the seated figure flag. Buttons 0, 2, 10 and 14 end enabled, and the current
                ' hemline is not reset here.
                Case "Sweat Pants"
                    PantHemBtns(0).Enabled = True
                    PantHemBtns(2).Enabled = True
                    PantHemBtns(10).Enabled = True
                    PantHemBtns(14).Enabled = True
                    PantHemBtns(3).Enabled = False
                    PantHemBtns(1).Enabled = False
                    PantHemBtns(4).Enabled = False
                    PantHemBtns(5).Enabled = False
                    PantHemBtns(9).Enabled = False
                    PantHemBtns(11).Enabled = False
                    PantHemBtns(6).Enabled = False
                    PantHemBtns(7).Enabled = False
                    PantHemBtns(8).Enabled = False
                Case "Convertible", "Side Panel", "Panel", "Sailor", "No Sideseam", "Wrap Pants", "Tights", "Leggings"
                    PantHemBtns(1).Enabled = False
                    PantHemBtns(5).Enabled = False
                    PantHemBtns(14).Enabled = False
                    Select Case udtStyle.PantsHemline
                        Case 1, 5
                            udtStyle.PantsHemline = 0
                            udtStyleText.PantsHemline = "None"
                            PantHemBtns(udtStyle.PantsHemline).Checked = True
                    End Select
                Case "Pegged"
                    PantHemBtns(5).Enabled = False
                    PantHemBtns(14).Enabled = False
                    Select Case udtStyle.PantsHemline
                        Case 5
                            udtStyle.PantsHemline = 0
                            udtStyleText.PantsHemline = "None"
                            PantHemBtns(udtStyle.PantsHemline).Checked = True
                    End Select
                ' Culottes and Palazzo reset the hemline to 0 unconditionally, even when the
                ' current one is still allowed.
                Case "Culottes", "Palazzo"
                    PantHemBtns(1).Enabled = False
                    PantHemBtns(2).Enabled = False
                    PantHemBtns(4).Enabled = False
                    PantHemBtns(5).Enabled = False
                    PantHemBtns(9).Enabled = False
                    PantHemBtns(10).Enabled = False
                    PantHemBtns(11).Enabled = False
                    PantHemBtns(14).Enabled = False
                    udtStyle.PantsHemline = 0
                    udtStyleText.PantsHemline = "None"
                    PantHemBtns(udtStyle.PantsHemline).Checked = True
            End Select

            ' Runs after the style cases, so a skort panel also removes 1, 5 and 14 from styles
            ' that enabled them, such as Sweat Pants.
            If udtStyle.SkortPanel = True Then
                PantHemBtns(1).Enabled = False
                PantHemBtns(5).Enabled = False
                PantHemBtns(14).Enabled = False

                Select Case udtStyle.PantsHemline
                    Case 1, 5, 14
                        udtStyle.PantsHemline = 0
                        udtStyleText.PantsHemline = "None"
                        PantHemBtns(udtStyle.PantsHemline).Checked = True

                End Select
            End If

            ' Unlike the other fallbacks, this one copies button 0's caption instead of writing
            ' "None".
            If udtStyleText.LStyle = "Princess" Or udtStyle.LDarts = 4 Then
                PantHemBtns(1).Enabled = False
                PantHemBtns(5).Enabled = False
                PantHemBtns(14).Enabled = False
                Select Case udtStyle.PantsHemline
                    Case 1, 5
                        udtStyle.PantsHemline = 0
                        udtStyleText.PantsHemline = PantHemBtns(udtStyle.PantsHemline).Text
                        PantHemBtns(udtStyle.PantsHemline).Checked = True
                End Select
            End If

            ' Outside a style load the hemline always ends at 0, overriding every fallback above.
            ' The godet, ruffle and cuff controls are disabled, and nothing in this method enables
            ' them again.
            If gbLoadStyle = False Then
                udtStyle.PantsHemline = 0
                udtStyleText.PantsHemline = "None"
                PantHemBtns(udtStyle.PantsHemline).Checked = True
                cmbGodetWidth.Enabled = False
                cmbGodetHeight.Enabled = False
                cmbRuffleWidth.Enabled = False
                cmbRuffleGathers.Enabled = False
                cmbCuffWidth.Enabled = False
                GodetStyleBtns(1).Enabled = False
                GodetStyleBtns(2).Enabled = False
                GodetStyleBtns(3).Enabled = False
            End If

        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod.Name
            Call GeneralError(sProcName, ex)
            Exit Sub
        End Try
    End Sub

End Module
