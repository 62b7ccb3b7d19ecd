' Brings a garment style's shared option records back into agreement after the style or a related
' choice changes: udtStyle holds each option as a numeric code and udtStyleText holds the matching
' display name, and every routine sets both together. The dart and front closure routines run
' several rule passes in a fixed order, so a later pass can override an earlier one. When
' udtGlobal.InterfaceStyle is 0, the matching radio button or list entry is also selected. Errors
' go to GeneralError with the routine's name, and the collar and sleeve resets do nothing while
' gbLoadStyle is True.
Imports System.Reflection

Module modResetComponentOptions
    ''' <summary>
    ''' With bEnabled True the name and description are cleared and the status bar item is hidden;
    ''' with False the current name is shown behind a "Style Name: " prefix and the item is made
    ''' visible.
    ''' </summary>
    Friend Sub ResetStyleName(ByVal bEnabled As Boolean)
        If bEnabled = True Then
            udtStyle.StyleName = ""
            udtStyle.Description = ""
            frmMain.sbStyleName.Caption = udtStyle.StyleName
            frmMain.sbStyleName.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
        Else
            frmMain.sbStyleName.Caption = "Style Name: " & udtStyle.StyleName
            frmMain.sbStyleName.Visibility = DevExpress.XtraBars.BarItemVisibility.Always
        End If
    End Sub
    ''' <summary>
    ''' Acts only for garment types 6 and 8; other types keep their waist fit. LWaist 3 gives code 2
    ''' "Unfitted", and any other LWaist value gives code 1 "Fitted".
    ''' </summary>
    Friend Sub ResetWaistFit()
        Select Case giGarmentType
            Case 6, 8
                Select Case udtStyle.LWaist
                    Case 3
                        udtStyle.WaistFit = 2
                        udtStyleText.WaistFit = "Unfitted"
                    Case Else
                        udtStyle.WaistFit = 1
                        udtStyleText.WaistFit = "Fitted"
                End Select
        End Select
    End Sub


    ''' <summary>
    ''' The first pass picks a starting dart from the upper style, and the later passes can only
    ''' clear it to 0 or fall back to the default, so their order decides the result.
    ''' </summary>
    Friend Sub ResetBackDartOption()
        Try
            Select Case udtStyleText.UStyle
                Case "Yoked"
                    ' Yoked styles with yoke seam 4 lose their darts; other yoke seams keep dart
                    ' codes 0, 1 and 5 and reset every other code to 0.
                    Select Case udtStyle.YokeSeam
                        Case 4
                            udtStyle.BDarts = 0
                            udtStyleText.BDarts = "No Darts"
                        Case Else
                            Select Case udtStyle.BDarts
                                Case 0, 1, 5
                                    'Do Nothing
                                Case Else
                                    udtStyle.BDarts = 0
                                    udtStyleText.BDarts = "No Darts"
                            End Select
                    End Select
                Case "Dress Shirt", "Caftan", "Cape", "Trench Coat", "Peasant",
                     "Kimono Robe", "Casual Shirt", "Tank", "Straight Arm", "Oversized Shirt", "Casual",
                     "Bolero Vest", "Tie Front", "Bib Top", "Tie Top", "Panel", "Jeans",
                     "Bolero", "Shrug", "Overalls", "Coveralls", "Asymmetrical", "Hooded Wrap",
                     "Capelet", "Swing Cape", "Layered Cape", "Pleated Capelet", "Petal Capelet",
                     "Halter", "Strapped", "Empire Sundress",
                     "Oversized", "Jumper", "Dolman", "Kimono", "Chemise", "Motorcycle",
                     "Warm Up", "Poncho", "Crossover Wrap", "Wench Cape", "Deco Cape",
                     "Sundress", "Bustier", "Empire Peasant", "Waistband", "Off Shoulder",
                     "Yoked Swing", "Bias Cut Slip",
                     "Hoodie", "Camisole", "Evening Cloak", "Tee Shirt"
                    udtStyle.BDarts = 0
                    udtStyleText.BDarts = "No Darts"
                Case "Strapless"
                    udtStyle.BDarts = 5
                    udtStyleText.BDarts = "Shoulder Princess"
                Case "Victorian"
                    udtStyle.BDarts = 7
                    udtStyleText.BDarts = "Neckline Princess"
                Case "Sleeveless"
                    ' Sleeveless keeps its current dart unless it is code 1, 2, 3, 4 or 9, which
                    ' become 0.
                    Select Case udtStyle.BDarts
                        Case 1, 2, 3, 4, 9
                            udtStyle.BDarts = 0
                            udtStyleText.BDarts = "No Darts"
                        Case Else
                            'Do Nothing
                    End Select
                ' Styles not named above take the default dart code from udtDefault, and its name
                ' comes from GetDefaultBackShoulderDartName.
                Case Else
                    udtStyle.BDarts = udtDefault.BDarts
                    udtStyleText.BDarts = GetDefaultBackShoulderDartName()
            End Select

            ' With front dart code 11, a positive shoulder length removes back darts; otherwise
            ' codes above 4 fall back to the default. Example: FDarts 11, ShoulderLength 0, BDarts
            ' 7 gives the default code.
            If udtStyle.FDarts = 11 Then
                If udtSetting.ShoulderLength > 0 Then
                    udtStyle.BDarts = 0
                    udtStyleText.BDarts = "No Darts"
                Else
                    If udtStyle.BDarts > 4 Then
                        udtStyle.BDarts = udtDefault.BDarts
                        udtStyleText.BDarts = GetDefaultBackShoulderDartName()
                    End If
                End If
            End If

            Select Case udtStyle.FNeckline
                Case 4, 7, 15, 17, 19, 20, 21, 33
                    udtStyle.BDarts = 0
                    udtStyleText.BDarts = "No Darts"
            End Select

            ' These back necklines clear darts except on Strapless, so Strapless keeps the code 5
            ' set in the first pass.
            Select Case udtStyle.BNeckline
                Case 8, 13, 16, 25, 26, 27, 28, 30, 33, 37, 39, 40, 42, 43, 44, 45
                    If udtStyleText.UStyle <> "Strapless" Then
                        udtStyle.BDarts = 0
                        udtStyleText.BDarts = "No Darts"
                    End If
            End Select

            ' Any nonzero shoulder length, negative included, clears codes 1 to 4 but leaves 5 and
            ' above. Example: ShoulderLength 2 with BDarts 3 gives 0, while BDarts 5 stays.
            If udtSetting.ShoulderLength <> 0 Then
                If udtStyle.BDarts > 0 And udtStyle.BDarts < 5 Then
                    udtStyle.BDarts = 0
                    udtStyleText.BDarts = "No Darts"
                End If
            End If

            ' The button array is indexed directly by the final dart code.
            If udtGlobal.InterfaceStyle = 0 Then UBDartBtns(udtStyle.BDarts).Checked = True
        Catch ex As Exception
            ' Failures are reported and not rethrown, so changes made before the exception remain
            ' in the records.
            Dim StrRoutine As String
            StrRoutine = MethodBase.GetCurrentMethod.Name
            GeneralError(StrRoutine, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Passes run in order: style, collar, front neckline, hem shape, a check on closure codes 11
    ''' to 14, then a copy to the lower closure. Because each pass can overwrite the previous one,
    ''' moving a pass changes results.
    ''' </summary>
    Friend Sub ResetFrontClosureOption()
        Try
            ' Styles not named here keep their current closure as the starting point for the later
            ' passes.
            Select Case udtStyleText.UStyle
                Case "One Shoulder"
                    udtStyle.UClosure = 5
                    udtStyleText.UClosure = "Side Zipper"
                Case "Diamond Insets", "Stepped Inset Panel", "X Yoke",
                     "Mock Wrap", "Peasant", "Twist", "Wrap",
                     "Shrug", "Bustier",
                     "Bolero Vest", "Waistband", "Scarf Wrap",
                     "Bolero", "Belted", "Bias Cut Slip",
                     "Hoodie", "Asymmetrical", "Hooded Wrap",
                     "Pleated", "Asian", "Criss Cross", "Empire Sundress",
                     "Camisole", "Empire Peasant", "Chemise",
                     "Kimono Robe", "Layered Cape", "Crossover Wrap",
                     "Deco Cape", "Pleated Capelet", "Petal Capelet",
                     "Wench Cape"
                    udtStyle.UClosure = 0
                    udtStyleText.UClosure = "No Closure"
                Case "Wrap Dress"
                    udtStyle.UClosure = 13
                    udtStyleText.UClosure = "Surplice"
                ' Dress Shirt uses code 1 only with front neckline 28 and code 8 otherwise, and in
                ' interface style 0 it enables the button combo.
                Case "Dress Shirt"
                    If udtStyle.FNeckline = 28 Then
                        udtStyle.UClosure = 1
                        udtStyleText.UClosure = "Single Breasted"
                    Else
                        udtStyle.UClosure = 8
                        udtStyleText.UClosure = "Button Placket"
                    End If
                    If udtGlobal.InterfaceStyle = 0 Then cmbButton.Enabled = True
            End Select

            ' Collar rules override whatever the style pass chose.
            Select Case udtStyle.CollarStyle
                Case 33
                    udtStyle.UClosure = 15
                    udtStyleText.UClosure = "Front Opening"
                Case 9, 11, 20, 23, 24, 40, 42, 63
                    udtStyle.UClosure = 0
                    udtStyleText.UClosure = "No Closure"
            End Select

            ' Neckline rules replace only certain closure codes. Example: neckline 11 with closure
            ' 0 becomes 1 "Single Breasted", while neckline 51 turns closures 1, 2, 7 and 8 into
            ' 0.
            Select Case udtStyle.FNeckline
                Case 11, 12
                    Select Case udtStyle.UClosure
                        Case 0, 5, 7, 8
                            udtStyle.UClosure = 1
                            udtStyleText.UClosure = "Single Breasted"
                    End Select
                Case 51
                    Select Case udtStyle.UClosure
                        Case 1, 2, 7, 8
                            udtStyle.UClosure = 0
                            udtStyleText.UClosure = "No Closure"
                    End Select
                Case 9, 10, 18, 19, 34, 42, 46, 47, 48, 52, 55
                    Select Case udtStyle.UClosure
                        Case 2, 7, 8
                            udtStyle.UClosure = 1
                            udtStyleText.UClosure = "Single Breasted"
                    End Select
                Case 3, 5, 7, 15, 16, 17, 26, 27, 28, 38, 40, 41, 44, 45, 49, 50, 53, 54
                    Select Case udtStyle.UClosure
                        Case 7, 8
                            udtStyle.UClosure = 1
                            udtStyleText.UClosure = "Single Breasted"
                    End Select
                Case 8, 20, 21, 24, 25, 43, 56, 63
                    udtStyle.UClosure = 0
                    udtStyleText.UClosure = "No Closure"
            End Select

            ' Hem shape 8 forces code 3 "Front Zipper"; the check that follows only touches codes
            ' 11 to 14, so this choice survives.
            Select Case udtStyle.HemShape
                Case 8
                    udtStyle.UClosure = 3
                    udtStyleText.UClosure = "Front Zipper"
            End Select

            ' Codes 11, 12 and 14 are each allowed only with one front neckline value, and code 13
            ' with neckline 13 or the Wrap Dress style; otherwise they fall back to 1. Example:
            ' closure 12 with neckline 5 becomes 1.
            Select Case udtStyle.UClosure
                Case 11
                    If udtStyle.FNeckline <> 29 Then
                        udtStyle.UClosure = 1
                        udtStyleText.UClosure = "Single Breasted"
                    End If
                Case 12
                    If udtStyle.FNeckline <> 30 Then
                        udtStyle.UClosure = 1
                        udtStyleText.UClosure = "Single Breasted"
                    End If
                Case 13
                    If udtStyle.FNeckline <> 13 And udtStyleText.UStyle <> "Wrap Dress" Then
                        udtStyle.UClosure = 1
                        udtStyleText.UClosure = "Single Breasted"
                    End If
                Case 14
                    If udtStyle.FNeckline <> 14 Then
                        udtStyle.UClosure = 1
                        udtStyleText.UClosure = "Single Breasted"
                    End If
            End Select

            ' The lower closure mirrors the upper one only after every rule has run.
            udtStyle.LClosure = udtStyle.UClosure
            udtStyleText.LClosure = udtStyleText.UClosure

            ' Only codes 0, 1, 2, 3, 5, 7, 8 and 15 select a button; codes 4, 6 and all others
            ' leave the current selection as it is.
            Select Case udtStyle.UClosure
                Case 0, 1, 2, 3, 5, 7, 8, 15
                    If udtGlobal.InterfaceStyle = 0 Then UClosureBtns(udtStyle.UClosure).Checked = True
                Case 4
                    'Do Not Change
                Case 6
                    'Do Not Change
            End Select
        Catch ex As Exception
            Dim strRoutine As String
            strRoutine = MethodBase.GetCurrentMethod.Name
            GeneralError(strRoutine, ex)
        End Try

    End Sub
    ''' <summary>
    ''' Victorian and Bustier get code 1 "Back Zipper"; every other style restarts at 0 before the
    ''' hem, neckline and train rules run.
    ''' </summary>
    Friend Sub ResetBackClosureOption()
        Try
            Select Case udtStyleText.UStyle
                Case "Victorian", "Bustier"
                    udtStyle.BClosure = 1
                    udtStyleText.BClosure = "Back Zipper"
                Case Else
                    udtStyle.BClosure = 0
                    udtStyleText.BClosure = "No Closure"
                    ' Hem shape 8 gives a back zipper, matching the front zipper set for that hem.
                    Select Case udtStyle.HemShape
                        Case 8
                            udtStyle.BClosure = 1
                            udtStyleText.BClosure = "Back Zipper"
                    End Select
                    Select Case udtStyle.BNeckline
                        Case 7, 14, 18, 27, 29, 32, 35, 36, 46
                            Select Case udtStyle.BClosure
                                Case 2, 4
                                    udtStyle.BClosure = 0
                                    udtStyleText.BClosure = "No Closure"
                            End Select
                    End Select

                    If udtStyle.TrainStyle = 1 Then
                        If udtStyle.BClosure <> 1 Then
                            udtStyle.BClosure = 0
                            udtStyleText.BClosure = "No Closure"
                        End If
                    End If
            End Select
            ' Garment type 19 forces a back zipper after the style rules, overriding whatever they
            ' set.
            Select Case giGarmentType
                Case 19
                    udtStyle.BClosure = 1
                    udtStyleText.BClosure = "Back Zipper"
            End Select

            ' The button array is indexed directly by the final back closure code.
            If udtGlobal.InterfaceStyle = 0 Then BClosureBtns(udtStyle.BClosure).Checked = True
        Catch ex As Exception
            Dim strRoutine As String
            strRoutine = MethodBase.GetCurrentMethod.Name
            GeneralError(strRoutine, ex)
        End Try
    End Sub
    ''' <summary>
    ''' Skipped while gbLoadStyle is True, so a collar read from a loaded style is kept; otherwise
    ''' it sets code 0 and selects the list entry by its text.
    ''' </summary>
    Friend Sub ResetCollarOption()
        If gbLoadStyle = False Then
            udtStyle.CollarStyle = 0
            udtStyleText.CollarStyle = "No Collar"
            If udtGlobal.InterfaceStyle = 0 Then lstCollarStyles.SelectedItem = udtStyleText.CollarStyle
        End If
    End Sub
    ''' <summary>
    ''' Skipped while a style loads. Otherwise gdCapDiff is zeroed along with the sleeve, and the
    ''' list entry is selected by the text "No Sleeve".
    ''' </summary>
    Friend Sub ResetSleeveOption()
        If gbLoadStyle = False Then
            gdCapDiff = 0
            udtStyle.SleeveStyle = 0
            udtStyleText.SleeveStyle = "No Sleeve"
            If udtGlobal.InterfaceStyle = 0 Then lstSleeveStyles.SelectedItem = udtStyleText.SleeveStyle
        End If
    End Sub
End Module
