' ResetFrontDartOption, ResetFrontNecklineOption and ResetBackNecklineOption of modResetComponentOptions.vb, the women's rules,
' that 007 also compiles (linked; it takes the rest of its modResetComponentOptions from 005);
' 007's Single Breasted is its own 3.

Partial Module modResetComponentOptions

    ''' <summary>
    ''' Sets the front dart from the style name in udtStyleText.UStyle, always writing the numeric
    ''' code to udtStyle.FDarts and its label to udtStyleText.FDarts together. It then checks the
    ''' matching dart button. The Yoked style, Tee Shirt/Side Placket and the fallback also look at
    ''' the yoke, front neckline and length; some of their branches leave the earlier dart choice
    ''' unchanged.
    ''' </summary>
    Friend Sub ResetFrontDartOption()
        Try
            Select Case udtStyleText.UStyle
#If Not VELROVEX Then
                ' 007's knit dresses (013 compiles this file too): its EnableFrontDartsByStyle gives the Ballerina no
                ' front dart and keeps the Raglan's No Darts, whose draft puts a side dart at a set-in armhole's depth,
                ' across its raglan line.
                Case "Raglan", "Ballerina"
                    udtStyle.FDarts = 0
                    udtStyleText.FDarts = "No Darts"
#End If
                Case "Yoked"
                    ' With a front yoke, yoke seams 2, 3 and 5 remove the dart. Any other seam
                    ' keeps dart codes 0, 1 and 8 and forces every other code to Side (1); for
                    ' example, FDarts 4 with YokeSeam 1 becomes 1 "Side", while FDarts 8 stays 8.
                    If udtStyle.FYoke = True Then
                        Select Case udtStyle.YokeSeam
                            Case 2, 3, 5
                                udtStyle.FDarts = 0
                                udtStyleText.FDarts = "No Darts"
                            Case Else
                                Select Case udtStyle.FDarts
                                    Case 0, 1, 8
                                        'Don't Change Value
                                    Case Else
                                        udtStyle.FDarts = 1
                                        udtStyleText.FDarts = "Side"
                                End Select
                        End Select
                    Else
                        ' Without a front yoke, only length 3 is forced to Side; any other length
                        ' keeps whatever dart was stored before.
                        If udtStyle.ULength = 3 Then
                            udtStyle.FDarts = 1
                            udtStyleText.FDarts = "Side"
                        End If
                    End If
                ' Each of these styles gets No Darts (0) whatever its neckline or length.
                Case "Dress Shirt", "Caftan", "Box", "Cape", "Trench Coat", "Kimono Robe",
                     "Casual Shirt", "Tank", "Straight Arm", "Oversized Shirt", "Casual",
                     "Bolero Vest", "Tie Front", "Bib Top", "Waistband",
                     "Peasant", "Inset Yoke", "Panel", "Jeans", "Belted", "Hoodie",
                     "Bolero", "Shrug", "Overalls", "Coveralls", "Asymmetrical", "Hooded Wrap",
                     "Capelet", "Swing Cape", "Layered Cape", "Pleated Capelet", "Petal Capelet",
                     "Classic Vest", "Pinafore Vest", "Tie Top",
                     "Oversized", "Jumper", "Dolman", "Kimono", "Chemise", "Motorcycle",
                     "Poncho", "Crossover Wrap", "Wench Cape", "Deco Cape",
                     "Evening Cloak"
                    udtStyle.FDarts = 0
                    udtStyleText.FDarts = "No Darts"
                Case "Tee Shirt", "Side Placket"
                    ' Necklines 24 and 25 take the Neckline dart (6) before length is looked at;
                    ' otherwise lengths 2 or 3 give Side and every other length gives No Darts.
                    Select Case udtStyle.FNeckline
                        Case 24, 25
                            udtStyle.FDarts = 6
                            udtStyleText.FDarts = "Neckline"
                        Case Else
                            If udtStyle.ULength = 3 Or udtStyle.ULength = 2 Then
                                udtStyle.FDarts = 1
                                udtStyleText.FDarts = "Side"
                            Else
                                udtStyle.FDarts = 0
                                udtStyleText.FDarts = "No Darts"
                            End If
                    End Select
                ' These four cases give each style one fixed dart, with the code and label set as
                ' a pair.
                Case "Strapless"
                    udtStyle.FDarts = 8
                    udtStyleText.FDarts = "Shoulder Princess"
                Case "Victorian"
                    udtStyle.FDarts = 12
                    udtStyleText.FDarts = "Neckline Princess"
                Case "Swing", "Tent"
                    udtStyle.FDarts = 11
                    udtStyleText.FDarts = "Blouson"
                Case "Yoked Swing"
                    udtStyle.FDarts = 4
                    udtStyleText.FDarts = "Shoulder"
                Case "Twist"
                    udtStyle.FDarts = 7
                    udtStyleText.FDarts = "Center"
                Case Else
                    ' In the fallback, necklines 24 and 25 win over length. For example, "Classic"
                    ' with FNeckline 1 and ULength 3 gets 4 "Shoulder", and with ULength 1 gets 1
                    ' "Side".
                    Select Case udtStyle.FNeckline
                        Case 24, 25
                            udtStyle.FDarts = 6
                            udtStyleText.FDarts = "Neckline"
                        Case Else
                            Select Case udtStyle.ULength
                                Case 2, 3
                                    ' At lengths 2 and 3 the dart depends on the style name; a
                                    ' name in none of these inner cases keeps its previous dart.
                                    Select Case udtStyleText.UStyle
                                        Case "Classic", "Sleeveless", "One Shoulder"
                                            udtStyle.FDarts = 4
                                            udtStyleText.FDarts = "Shoulder"
                                        Case "Off Shoulder"
                                            udtStyle.FDarts = 8
                                            udtStyleText.FDarts = "Shoulder Princess"
                                        Case "Halter", "Strapped"
                                            udtStyle.FDarts = 3
                                            udtStyleText.FDarts = "Waist"
                                        Case "Strapless", "Twist"
                                            'Do Nothing
                                        Case "Bib Top", "Yoked", "Dolman", "Kimono", "Jumper", "Tie Top", "Sundress", "Tee Shirt"
                                            udtStyle.FDarts = 0
                                            udtStyleText.FDarts = "No Darts"
                                    End Select
                                Case Else
                                    udtStyle.FDarts = 1
                                    udtStyleText.FDarts = "Side"
                            End Select
                    End Select
            End Select

            ' The button array is indexed by the dart code, so each code set above needs a button
            ' at that index. On other interface styles, only the stored values change.
            If udtGlobal.InterfaceStyle = 0 Then UFDartBtns(udtStyle.FDarts).Checked = True
        Catch ex As Exception
            Dim strRoutine As String
            ' The routine name comes from reflection, so the error report names this sub. After
            ' the report the sub returns normally, keeping whatever fields were set before the
            ' failure.
            strRoutine = MethodBase.GetCurrentMethod.Name
            GeneralError(strRoutine, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Picks the front neckline for the current style. Some styles keep a neckline from their own
    ''' allowed set and otherwise fall back to Straight Vee or Scoop; every other style is forced to
    ''' Jewel after a neckline-dependent closure is dropped. The list selection and front neck depth
    ''' are then brought in line.
    ''' </summary>
    Friend Sub ResetFrontNecklineOption()
        Try
            Select Case udtStyleText.UStyle
                Case "Victorian"
                    ' Only the code changes to 31 here; udtStyleText.FNeckline keeps its earlier
                    ' label, and that label is what the list is set to below.
                    udtStyle.FNeckline = 31
                Case "Twist", "Belted"
                    udtStyle.FNeckline = 3
                    udtStyleText.FNeckline = "Straight Vee"
                Case "Sundress"
                    ' Sundress keeps neckline 3 or 22; any other code, for example 2, becomes 3
                    ' "Straight Vee".
                    Select Case udtStyle.FNeckline
                        Case 3, 22
                            'Do Not Change
                        Case Else
                            udtStyle.FNeckline = 3
                            udtStyleText.FNeckline = "Straight Vee"
                    End Select
                Case "Strapped"
                    Select Case udtStyle.FNeckline
                        ' Strapped keeps any of these nine codes; for example, 7 becomes 2
                        ' "Scoop".
                        Case 2, 3, 4, 5, 6, 17, 19, 22, 26
                            'Do Not Change
                        Case Else
                            udtStyle.FNeckline = 2
                            udtStyleText.FNeckline = "Scoop"
                    End Select
                Case "Off Shoulder"
                    ' Off Shoulder keeps only 2 or 3; anything else becomes Scoop.
                    Select Case udtStyle.FNeckline
                        Case 2, 3
                            'Do Not Change
                        Case Else
                            udtStyle.FNeckline = 2
                            udtStyleText.FNeckline = "Scoop"
                    End Select
                Case Else
                    ' Closures 11 to 14 depend on a specific neckline, so they drop to Single
                    ' Breasted (013's 1, 007's 3) before the neckline becomes Jewel.
                    Select Case udtStyle.UClosure
                        Case 11, 12, 13, 14
#If VELROVEX Then
                            udtStyle.UClosure = 1
#Else
                            udtStyle.UClosure = 3
#End If
                            udtStyleText.UClosure = "Single Breasted"
                            ' The button is checked at the index of the new closure code, so it
                            ' follows whichever compile branch set UClosure.
                            UClosureBtns(udtStyle.UClosure).Checked = True
                    End Select
                    udtStyle.FNeckline = 1
                    udtStyleText.FNeckline = "Jewel"
                    ' The neck shape is reset only in this fallback branch, so styles that keep
                    ' their neckline above leave the neck shape alone.
                    AllFormSettings.ResetNeckShape()
            End Select
            ' The list is matched by label text. `And` evaluates both operands, and the assignment
            ' runs only when the list exists and InterfaceStyle is 0.
            If lstFNeckStyles IsNot Nothing And udtGlobal.InterfaceStyle = 0 Then lstFNeckStyles.SelectedItem = udtStyleText.FNeckline

            ' The depth is updated after the neckline is settled, so it sees the final value.
            If udtGlobal.InterfaceStyle = 0 Then ChangeFrontNeckDepth()
        Catch ex As Exception
            Dim strRoutine As String
            strRoutine = MethodBase.GetCurrentMethod.Name
            GeneralError(strRoutine, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Sets the back neckline from the style: Victorian gets Jewel, Strapped and Off Shoulder get
    ''' Scoop, and other styles get Jewel unless the front neckline is in the listed set. There is
    ''' no Try here, so any exception goes to the caller.
    ''' </summary>
    Friend Sub ResetBackNecklineOption()
        Select Case udtStyleText.UStyle
            Case "Victorian"
                udtStyle.BNeckline = 1
                udtStyleText.BNeckline = "Jewel"
                If udtGlobal.InterfaceStyle = 0 Then lstBNeckStyles.SelectedItem = udtStyleText.BNeckline
            Case "Strapped", "Off Shoulder"
                udtStyle.BNeckline = 2
                udtStyleText.BNeckline = "Scoop"
                If udtGlobal.InterfaceStyle = 0 Then lstBNeckStyles.SelectedItem = udtStyleText.BNeckline
            Case Else
                Select Case udtStyle.FNeckline
                    ' For these front necklines, the stored BNeckline code and label stay as they
                    ' were and only the list is pointed at "Jewel", whatever the interface style.
                    Case 4, 7, 15, 22, 23, 33, 56
                        lstBNeckStyles.SelectedItem = "Jewel"
                    Case Else
                        udtStyle.BNeckline = 1
                        udtStyleText.BNeckline = "Jewel"
                        If udtGlobal.InterfaceStyle = 0 Then lstBNeckStyles.SelectedItem = udtStyleText.BNeckline
                End Select
        End Select

        ' The back neck depth is recomputed last, after any change above.
        If udtGlobal.InterfaceStyle = 0 Then ChangeBackNeckDepth()
    End Sub

End Module
