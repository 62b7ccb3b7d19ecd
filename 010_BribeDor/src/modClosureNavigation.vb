Imports DevExpress.XtraEditors
''' <summary>
''' Every routine here reads and writes the shared udtStyle and udtStyleText state. Where a choice
''' is changed directly, the numeric value, its display text and the checked radio button are
''' updated together so they stay in step.
''' </summary>
Module modClosureNavigation
#Region "Closure Style Color"

    '   PURPOSE: Set Front Closures According to Currently Selected Style
    '   PARAMETERS: None
    '   RETURNS: None
    Friend Sub EnableFrontClosuresByStyle()
        Try

            ' Turn Off the Option if It's Not Allowed
            Dim bLockClosure As Boolean = False

            ' Set the Closures
            SetFrontClosureStyles()

            ' Reset Closure Option According to Garment Type
            Select Case udtStyleText.UStyle
                ' Order matters: the blanket disable runs first, and only then are NoButton and
                ' Zipper turned back on. Reversing the two steps would leave them disabled.
                Case "Leotard", "Bodysuit"

                    ' Don't Allow Buttons on Front Bodices or Leotards
                    EnableFrontClosures(False)

                    ' Allow No Button or a Zipper
                    UClosureBtns(udtClosures.NoButton).Enabled = True
                    UClosureBtns(udtClosures.Zipper).Enabled = True
                    Select Case udtStyle.UClosure
                        Case udtClosures.NoButton, udtClosures.Zipper
                            ' Don't Change Anything
                        Case Else
                            'Force to No Button
                            ResetFrontClosureOption()
                    End Select

                Case "Dress Shirt"
                    EnableFrontClosures(True)

                    ' Reset Closure Option if Different 
                    If udtStyle.UClosure = udtClosures.NoButton Then ResetFrontClosureOption()

                    ' Must Have a Front Closure
                    UClosureBtns(udtClosures.NoButton).Enabled = False

                Case "Bolero Vest", "Wrap Shirt", "Bolero", "Hoodie", "Hooded Wrap", "Poncho", "Banded Tank"
                    ' Don't Allow Buttons 
                    EnableFrontClosures(False)

                    ' This Garment does not Button in the Front but can use other closures
                    ResetFrontClosureOption()

                ' InvisibleButtons and ButtonHooks are disabled after the general enable, so they
                ' stay off. NoButton stays enabled, but a current NoButton choice is still reset.
                Case "Classic Vest", "Formal Vest", "Jeans", "Overalls"
                    EnableFrontClosures(True)

                    ' This Garment Might be Buttoned in the Front
                    UClosureBtns(udtClosures.InvisibleButtons).Enabled = False
                    UClosureBtns(udtClosures.ButtonHooks).Enabled = False

                    ' Reset Closure Option if No Button or a Disabled Option
                    Select Case udtStyle.UClosure
                        Case udtClosures.NoButton, udtClosures.ButtonHooks, udtClosures.InvisibleButtons
                            ResetFrontClosureOption()
                    End Select

                Case "Peplum", "Tail Coat", "Trench Coat"
                    ' Allow Front Closures
                    EnableFrontClosures(True)

                    ' This Garment might use a Button in the Front
                    UClosureBtns(udtClosures.NoButton).Enabled = False

                    ' Reset the Closure Option if No Button
                    If udtStyle.UClosure = udtClosures.NoButton Then ResetFrontClosureOption()
                Case Else
                    Select Case udtStyle.UClosure
                        Case udtClosures.VeeneckButton
                            ' A VeeneckButton choice survives only on a Turtleneck neckline, where
                            ' all front options are then disabled. On any other neckline it is
                            ' reset below.
                            If udtStyle.FNeckline = udtFrontNecklines.Turtleneck Then
                                ' Can't Have Veeneck Buttons When Neckline is Turtleneck
                                EnableFrontClosures(False)
                            Else
                                ' The reset runs before EnableFrontClosures(True), so that
                                ' routine's neckline rules are applied to the replacement choice
                                ' rather than to the veeneck option being dropped.
                                bLockClosure = True
                            End If
                        Case udtClosures.VeeneckButtons
                            If udtStyle.FNeckline = udtFrontNecklines.MockTurtleneck Then
                                EnableFrontClosures(False)
                            Else
                                bLockClosure = True
                            End If
                        Case udtClosures.VeeneckSnap
                            If udtStyle.FNeckline = udtFrontNecklines.CowlNeck Then
                                EnableFrontClosures(False)
                            Else
                                bLockClosure = True
                            End If
                        Case Else
                            EnableFrontClosures(True)
                    End Select
            End Select

            ' If Selected Style Doesn't Work with the Option, Change the Closure
            If bLockClosure Then

                ' Unselect Button/Snap Closure Option
                ResetFrontClosureOption()

                ' Enable Front Closures
                EnableFrontClosures(True)
            End If

        Catch ex As Exception
            ' Each routine reports its exception through GeneralError and returns normally. Steps
            ' after the failing one are skipped, and the caller carries on.
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, ex)
        End Try
    End Sub

    '   PURPOSE: Set Back Closures According to Currently Selected Style
    '   PARAMETERS: None
    '   RETURNS: None
    Friend Sub EnableBackClosuresByStyle()
        Try

            ' Set the Back Closure
            SetBackClosureStyles()

            ' Reset Closure Option According to Garment Type
            Select Case udtStyleText.UStyle
                Case "Classic Vest", "Formal Vest", "Bolero Vest", "Wrap Shirt", "Bolero",
                     "Hoodie", "Hooded Wrap", "Dress Shirt", "Overalls", "Jeans",
                     "Poncho", "Bike Shirt", "Tail Coat"

                    ' Can't Have Back Closures
                    EnableBackClosures(False)

                    ' This Garment Can't Button in the Back
                    ResetBackClosureOption()

                ' BackButton and FCSnap are disabled after the general enable so they stay off. A
                ' current choice of either is then reset.
                Case "Cape"
                    ' Allow Back Closures                
                    EnableBackClosures(True)

                    ' Can't Have Snap Closure on Front Collar
                    BClosureBtns(udtClosures.FCSnap).Enabled = False

                    ' Don't Allow Back Button
                    BClosureBtns(udtClosures.BackButton).Enabled = False

                    ' This Garment Can't Button in the Back
                    Select Case udtStyle.BClosure
                        Case udtClosures.BackButton, udtClosures.FCSnap
                            ResetBackClosureOption()
                    End Select

                Case "Raglan"
                    ' Allow Back Closures                
                    EnableBackClosures(True)

                    ' Can't Have Snap Closure on Front Collar
                    BClosureBtns(udtClosures.FCSnap).Enabled = False

                    ' This Garment Can't Use Front Collar Snap Option in the Back
                    If udtStyle.BClosure = udtClosures.FCSnap Then ResetBackClosureOption()
                Case Else
                    ' Make Sure Legitimate Closure Option is Selected for the Neckline
                    Select Case udtStyle.FNeckline
                        Case udtFrontNecklines.DeepVeeneck,
                             udtFrontNecklines.WideVeeneck,
                             udtFrontNecklines.MockTurtleneck,
                             udtFrontNecklines.Turtleneck,
                             udtFrontNecklines.CowlNeck
                            ' Can't Have Back Closures
                            EnableBackClosures(False)

                        Case udtFrontNecklines.LowUShape
                            ' Allow Back Closures
                            EnableBackClosures(True)

                            ' Can't Use Back Buttonhole or Front Collar Snap Closure
                            BClosureBtns(udtClosures.BackButton).Enabled = False
                            BClosureBtns(udtClosures.FCSnap).Enabled = False
                            ' This branch sets NoButton directly instead of calling
                            ' ResetBackClosureOption. BClosureBtns is indexed by the udtClosures
                            ' value, so the matching radio button gets checked.
                            If udtStyle.BClosure = udtClosures.BackButton Or udtStyle.BClosure = udtClosures.FCSnap Then
                                udtStyle.BClosure = udtClosures.NoButton
                                udtStyleText.BClosure = "No Closure"
                                BClosureBtns(udtStyle.BClosure).Checked = True
                            End If

                        ' For back necklines other than Keyhole, no back closure button changes
                        ' state here. They keep whatever state earlier calls left.
                        Case Else
                            Select Case udtStyle.BNeckline
                                Case udtBackNecklines.Keyhole
                                    ' Allow Back Closures
                                    EnableBackClosures(True)
                            End Select
                    End Select
            End Select

        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, ex)
        End Try
    End Sub

    '   PURPOSE: Set Style Value for the Front Closure
    '   PARAMETERS: None
    '   RETURNS: None
    Friend Sub SetFrontClosureStyles()
        ' gbSetFrontClosure is cleared only when the Try block completes. The Catch path does not
        ' clear it.
        Try
            ' Let the Routine Know We're Working on the Front Closure Buttons
            gbSetFrontClosure = True

            ' Set the Front Necklines
            If Not gbSetFrontNeck Then
                ' Each guarded call is skipped while its flag is set, just as this routine raises
                ' gbSetFrontClosure for its own duration.
                EnableFrontNecklinesByStyle()
            End If

            ' Set the Back Necklines
            If Not gbSetBackNeck Then
                EnableBackNecklinesByStyle()
            End If

            ' Set the Front Darts
            If Not gbSetFrontDarts Then
                EnableFrontDartsByStyle()
            End If

            ' Set the Back Darts
            If Not gbSetBackDarts Then
                EnableBackDartsByStyle()
            End If

            ' Reset Pleats
            EnablePleatsByStyle()

            ' Assume Pull Ins Are Allowed
            HemShapeBtns(udtHemShapes.PullIn).Enabled = True

            ' Set Button Selection According to the Front Closure
            Select Case udtStyle.UClosure
                ' PullIn was re-enabled just above, so each call starts from "allowed". Only
                ' NoButton, ButtonHooks, InvisibleButtons or the dart rule below can turn it off
                ' again.
                Case udtClosures.NoButton
                    ' Don't Allow Snaps
                    cmbButton.Enabled = False

                    ' Don't Allow Pull Ins
                    HemShapeBtns(udtHemShapes.PullIn).Enabled = False
                    ' A PullIn hem that is no longer allowed becomes Straight. The value, its text
                    ' and the checked button all change together.
                    If udtStyle.HemShape = udtHemShapes.PullIn Then
                        ' Change to Straight Hemline
                        udtStyle.HemShape = udtHemShapes.Straight
                        udtStyleText.HemShape = "Straight"

                        ' Show Straight is Picked for Hemline
                        HemShapeBtns(udtStyle.HemShape).Checked = True
                    End If

                    ' If Front Dart Style Now Changed, Reset the Darts Back to None
                    If udtStyle.FDarts = udtDarts.FDBottle Then
                        ResetFrontDartOption()
                    End If

                Case udtClosures.Button, udtClosures.SnapButton
                    ' Allow Therefore Snaps
                    cmbButton.Enabled = True

                Case udtClosures.ButtonHooks, udtClosures.InvisibleButtons
                    ' Allow Therefore Snaps
                    cmbButton.Enabled = True

                    ' Don't Allow Pull Ins
                    HemShapeBtns(udtHemShapes.PullIn).Enabled = False
                    If udtStyle.HemShape = udtHemShapes.PullIn Then
                        ' Change to Straight Hemline
                        udtStyle.HemShape = udtHemShapes.Straight
                        udtStyleText.HemShape = "Straight"

                        ' Show Straight is Picked for Hemline
                        HemShapeBtns(udtStyle.HemShape).Checked = True
                    End If

                    ' If Front Dart Style Now Changed, Reset the Darts Back to None
                    If udtStyle.FDarts = udtDarts.FDBottle Then
                        ResetFrontDartOption()
                    End If

                ' Closures not listed in this Select, such as PearlButton, InvisibleZipper and the
                ' veeneck options, leave cmbButton as it was.
                Case udtClosures.Zipper
                    ' Don't Allow Snaps
                    cmbButton.Enabled = False
            End Select

            ' Do Not Allow Pullin Options When Darts Are Already Applied
            Select Case udtStyle.FDarts
                ' This dart check runs independently of the closure check above. PullIn ends
                ' disabled if either rule applies.
                Case udtDarts.FDDartLine, udtDarts.FDCrossover
                    ' Don't Allow Pull Ins if Front Darts Style
                    HemShapeBtns(udtHemShapes.PullIn).Enabled = False
                    Select Case udtStyle.HemShape
                        Case udtHemShapes.PullIn
                            ' Change to Straight Hemline
                            udtStyle.HemShape = udtHemShapes.Straight
                            udtStyleText.HemShape = "Straight"

                            ' Show Straight is Picked for Hemline
                            HemShapeBtns(udtStyle.HemShape).Checked = True
                    End Select
            End Select

            ' The same zipper test appears in SetBackClosureStyles, so cmbZipperType follows both
            ' front and back zippers whichever routine runs last.
            If udtStyle.UClosure = udtClosures.Zipper Or
            udtStyle.UClosure = udtClosures.InvisibleZipper Or
            udtStyle.BClosure = udtClosures.BackZipper Then
                cmbZipperType.Enabled = True

            Else
                cmbZipperType.Enabled = False
            End If

            ' Tell the Routine We're Done Working on the Front Closure Buttons
            gbSetFrontClosure = False
        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, ex)
        End Try
    End Sub

    '   PURPOSE: Set Style Value for the Back Closure
    '   PARAMETERS: None
    '   RETURNS: None
    Friend Sub SetBackClosureStyles()
        Try
            ' Let the Routine Know We're Working on the Back Closure Buttons
            gbSetBackClosure = True

            ' Set the Necklines
            Select Case udtStyle.BClosure
                Case udtClosures.NoButton
                    ' Set the Back Necklines
                    If Not gbSetBackNeck Then
                        EnableBackNecklinesByStyle()
                    End If
                ' A back button replaces the back neckline choice, so the back necklines are
                ' disabled and reset to their default.
                Case udtClosures.BackButton
                    ' Can't Use Back Necklines as an Option
                    EnableBackNecklines(False)

                    ' Change the Back Neckline Back to the Default
                    ResetBackNecklineOption()
                Case udtClosures.FCSnap
                    ' Can't Use Back Necklines as an Option
                    EnableBackNecklines(False)

                    ' Change the Back Neckline Back to the Default
                    ResetBackNecklineOption()

                    ' Don't Allow Hemline Treatments
                    EnableHemShape(False)
                    EnableHemTreatment(False)

                    ' Collar Style
                    udtStyle.CollarStyle = udtCollarStyle.NoCollar
                    udtStyleText.CollarStyle = "No Collar"
                ' Only BackSnap turns cmbButton on and only BackZipper turns it off. The other
                ' back closures leave it unchanged.
                Case udtClosures.BackSnap
                    ' Set the Back Necklines
                    If Not gbSetBackNeck Then
                        EnableBackNecklinesByStyle()
                    End If

                    ' Allow Snaps
                    cmbButton.Enabled = True
                Case udtClosures.BackZipper
                    ' Set the Back Necklines
                    If Not gbSetBackNeck Then
                        EnableBackNecklinesByStyle()
                    End If

                    ' Don't Allow Snaps
                    cmbButton.Enabled = False

            End Select

            ' Set Hem Shape Style
            If Not gbSetHemShape Then
                ' The hem shape is re-evaluated after the closure branch, so it sees any hem
                ' changes made for FCSnap.
                EnableHemShapeByStyle()
            End If

            ' Reset Pleats
            EnablePleatsByStyle()

            ' Set Zipper Type
            If udtStyle.UClosure = udtClosures.Zipper Or udtStyle.UClosure = udtClosures.InvisibleZipper Or
            udtStyle.BClosure = udtClosures.BackZipper Then
                cmbZipperType.Enabled = True

            Else
                cmbZipperType.Enabled = False
            End If

            ' Reset Collar Style
            lstCollarStyles.SelectedItem = udtStyleText.CollarStyle

            ' Tell the Routine We're Done Working on the Back Closure Buttons
            gbSetBackClosure = False
        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, ex)
        End Try
    End Sub

    '   PURPOSE: Enable Front Closure Buttons
    '   PARAMETERS: bEnabled -> True Turns On the Buttons
    '                        = False Turns Off the Buttons
    '   RETURNS: None
    Friend Sub EnableFrontClosures(ByVal bEnabled As Boolean)
        Try
            ' Disable Closure Options for These Necklines
            Select Case udtStyle.FNeckline
                Case udtFrontNecklines.MockTurtleneck,
                     udtFrontNecklines.Turtleneck,
                     udtFrontNecklines.CowlNeck,
                     udtFrontNecklines.VaseRelief
                    ' bEnabled is ByVal, so forcing it to False affects only this call. For these
                    ' four necklines every front closure option is turned off, whatever the caller
                    ' asked for.
                    bEnabled = False
            End Select

            ' If We're Disabling Buttons, Disable
            UClosureBtns(udtClosures.NoButton).Enabled = bEnabled

            ' Set Front Button Options
            UClosureBtns(udtClosures.Button).Enabled = bEnabled
            UClosureBtns(udtClosures.SnapButton).Enabled = bEnabled
            UClosureBtns(udtClosures.Zipper).Enabled = bEnabled
            UClosureBtns(udtClosures.InvisibleButtons).Enabled = bEnabled
            UClosureBtns(udtClosures.ButtonHooks).Enabled = bEnabled
            UClosureBtns(udtClosures.PearlButton).Enabled = bEnabled

            '  Enable the Button Selection Controls if Front Closure Buttons are Enabled
            Select Case udtStyle.UClosure
                Case udtClosures.Button,
                     udtClosures.SnapButton,
                     udtClosures.ButtonHooks

                    ' Only these three closures let cmbButton follow bEnabled. Every other
                    ' closure, including InvisibleButtons and Zipper, leaves it disabled here.
                    cmbButton.Enabled = bEnabled
                Case Else
                    ' Don't Enable Button Selection Control
                    cmbButton.Enabled = False
            End Select

            ' Disable Closure Options for Invalid Necklines
            Select Case udtStyle.FNeckline
                ' These necklines keep exactly the enable state set just above. They are the only
                ' ones that can offer InvisibleButtons and ButtonHooks.
                Case udtFrontNecklines.Stand,
                     udtFrontNecklines.SwimsuitBraNeck,
                     udtFrontNecklines.HighSquareNeck,
                     udtFrontNecklines.BoatNeck,
                     udtFrontNecklines.Mandarin
                    ' No Restrictions for These Necklines

                Case udtFrontNecklines.LowUShape

                    UClosureBtns(udtClosures.SnapButton).Enabled = False
                    UClosureBtns(udtClosures.ButtonHooks).Enabled = False
                    UClosureBtns(udtClosures.InvisibleButtons).Enabled = False
                    Select Case udtStyle.UClosure
                        Case udtClosures.SnapButton,
                             udtClosures.ButtonHooks,
                             udtClosures.InvisibleButtons
                            ResetFrontClosureOption()
                    End Select

                ' InvisibleZipper is reset here even though its button is not disabled in this
                ' routine.
                Case udtFrontNecklines.DeepVeeneck,
                     udtFrontNecklines.WideVeeneck

                    UClosureBtns(udtClosures.NoButton).Enabled = False
                    UClosureBtns(udtClosures.InvisibleButtons).Enabled = False
                    UClosureBtns(udtClosures.ButtonHooks).Enabled = False
                    Select Case udtStyle.UClosure
                        Case udtClosures.NoButton,
                             udtClosures.ButtonHooks,
                             udtClosures.InvisibleButtons,
                             udtClosures.InvisibleZipper
                            ResetFrontClosureOption()
                    End Select

                Case udtFrontNecklines.VaseRelief

                    UClosureBtns(udtClosures.NoButton).Enabled = False
                    UClosureBtns(udtClosures.Zipper).Enabled = False
                    UClosureBtns(udtClosures.Button).Enabled = False
                    UClosureBtns(udtClosures.PearlButton).Enabled = False
                    UClosureBtns(udtClosures.SnapButton).Enabled = False
                    UClosureBtns(udtClosures.ButtonHooks).Enabled = False
                    UClosureBtns(udtClosures.InvisibleButtons).Enabled = False

                    ' On VaseRelief the front closure is reset on every call, not only when the
                    ' current choice is disabled.
                    ResetFrontClosureOption()

                ' All remaining necklines lose InvisibleButtons and ButtonHooks, and a current
                ' choice of either is reset.
                Case Else
                    ' Don't Allow Invisible Buttons or Button Hooks
                    UClosureBtns(udtClosures.InvisibleButtons).Enabled = False
                    UClosureBtns(udtClosures.ButtonHooks).Enabled = False
                    If udtStyle.UClosure = udtClosures.InvisibleButtons Or
                        udtStyle.UClosure = udtClosures.ButtonHooks Then
                        ResetFrontClosureOption()
                    End If
            End Select

            ' For Western garments the current front closure is kept only as VeeneckButton with a
            ' Turtleneck neckline or VeeneckButtons with a MockTurtleneck neckline. Every other
            ' selection is reset.
            Select Case giGarmentType
                Case udtGarmentTypes.Western
                    ' Allow an exception for front veenecks
                    Select Case udtStyle.UClosure
                        Case udtClosures.VeeneckButton
                            If udtStyle.FNeckline <> udtFrontNecklines.Turtleneck Then
                                ResetFrontClosureOption()
                            End If
                        Case udtClosures.VeeneckButtons
                            If udtStyle.FNeckline <> udtFrontNecklines.MockTurtleneck Then
                                ResetFrontClosureOption()
                            End If
                        Case Else
                            ResetFrontClosureOption()
                    End Select
            End Select
        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, ex)
        End Try
    End Sub

    '   PURPOSE: Enable Back Closure Buttons
    '   PARAMETERS: bEnabled -> True Turns On the Buttons
    '                        = False Turns Off the Buttons
    '   RETURNS: None
    Friend Sub EnableBackClosures(ByVal bEnabled As Boolean)
        Try

            ' If We're Disabling Buttons, Disable
            BClosureBtns(udtClosures.NoButton).Enabled = bEnabled
            BClosureBtns(udtClosures.BackZipper).Enabled = bEnabled
            BClosureBtns(udtClosures.BackButton).Enabled = bEnabled
            BClosureBtns(udtClosures.BackSnap).Enabled = bEnabled
            ' FCSnap is enabled together with the others here. Callers that disallow it switch it
            ' off again afterward.
            BClosureBtns(udtClosures.FCSnap).Enabled = bEnabled


            ' If Back Closure Button Enabling is Off, Turn The Buttons Off
            If bEnabled = False And gbLoadStyle = False Then
                ResetBackClosureOption()
            End If
        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, ex)
        End Try
    End Sub

#End Region
End Module
