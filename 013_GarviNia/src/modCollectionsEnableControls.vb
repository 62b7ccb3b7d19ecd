Imports DevExpress.Utils
Imports DevExpress.XtraBars
Imports DevExpress.XtraEditors
Imports DevExpress.XtraPrinting
Imports System.Runtime.InteropServices

''' <summary>
''' Turns option controls on or off to match the current style, closure, hem and garment type. Some
''' procedures also reset stored choices that no longer apply.
''' </summary>
Module modCollectionsEnableControls


    ''' <summary>
    ''' Turns the skirt list on only for the three styles below. The inset and armhole controls are
    ''' only ever enabled here, never disabled.
    ''' </summary>
    Friend Sub EnablePMB05ControlsByStyle()

        ' Date     : 8/10/2011
        ' Called By: StyleMenuOptions


        'Disable skirt style and pleat style selections

        Dim bSkirt As Boolean

        ' bSkirt starts as False, so every other style leaves lstSkirtStyles disabled.
        Try

            Select Case udtStyleText.UStyle

                Case "Flapper", "Camisole", "Deep Plunge"
                    bSkirt = True

                Case "Princess with Inset Panel"
                    InsetBtns(1).Enabled = True

                    InsetBtns(2).Enabled = True

                    InsetBtns(3).Enabled = True

                    cmbPleatWidth.Enabled = True

                    cmbArmhole.Enabled = True

            End Select

            lstSkirtStyles.Enabled = bSkirt

        Catch ex As Exception
            ' The procedure name is looked up at run time and passed to GeneralError. The error is
            ' then handled there, and the procedure returns without rethrowing.
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, ex)
        End Try

    End Sub

    Friend Sub SetCollectionsHemSweepOptions()

        ' Date     : 5/11/2011
        ' Called by: SetGarmentOptionsControls
        '
        ' Purpose  : Set the Hem Sweep Styles options available.

        Try

            'Style by Style list of Hem Sweep Options

            'Stage 8
            Select Case udtStyleText.LStyle

                'Style Set 1 - Hip or Lower Ease + Depth

                Case "Flared Hip Yoke", "Godet Insert", "Stepped Panel", "Side Pleats", "Side Train", "X Yoke"

                    ' A hemline sweep of 2 means flare replaces hip ease and depth. Style Set 1
                    ' never touches cmbFlareDepth.
                    Select Case udtStyle.HemlineSweep

                        Case 2
                            cmbFlare.Enabled = True
                            cmbHipEase.Enabled = False
                            cmbHipDepth.Enabled = False
                        Case Else

                            cmbFlare.Enabled = False
                            cmbHipEase.Enabled = True
                            cmbHipDepth.Enabled = True

                    End Select

                ' For other styles, flare depth follows flare. Hip ease and depth are also
                ' disabled when WaistFit is 2, even without flare.
                Case Else

                    Select Case udtStyle.HemlineSweep
                        Case 2
                            cmbFlare.Enabled = True
                            cmbFlareDepth.Enabled = True
                            cmbHipEase.Enabled = False
                            cmbHipDepth.Enabled = False

                        Case Else
                            cmbFlare.Enabled = False
                            cmbFlareDepth.Enabled = False

                            Select Case udtStyle.WaistFit
                                Case 2
                                    cmbHipEase.Enabled = False
                                    cmbHipDepth.Enabled = False
                                Case Else
                                    cmbHipEase.Enabled = True
                                    cmbHipDepth.Enabled = True
                            End Select

                    End Select


            End Select

            Exit Sub

        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, ex)
        End Try

    End Sub

    ''' <summary>
    ''' All four bodice buttons are disabled first, so any style not listed below leaves them all
    ''' off.
    ''' </summary>
    Friend Sub EnablePMB05BodiceStyleOptions()

        ' Date     : 3/18/2012
        ' Called by: FrmLib.cmdBodiceStyle_Click
        '
        ' Purpose  : To set which bodice options is available to match the garment type

        'Disable All Bodice View Buttons

        BodiceStyleBtns(1).Enabled = False

        BodiceStyleBtns(2).Enabled = False

        BodiceStyleBtns(3).Enabled = False

        BodiceStyleBtns(4).Enabled = False

        Select Case udtStyleText.UStyle

            'Enable only 4 Patch Options

            Case "Circles 1", "Crossover 1", "Crossover 2", "Gathered Side", _
            "Flapper", "Flower Power 2", "Flower Power 3", "Lightning"

                BodiceStyleBtns(1).Enabled = True

                BodiceStyleBtns(2).Enabled = True

                BodiceStyleBtns(3).Enabled = True

                BodiceStyleBtns(4).Enabled = True

            ' Button 2 stays disabled for this group.
            Case "Asymmetry 1", "Diamonds 1", "Flower Power 1", "Diamond Insets", _
            "Mondrian 1", "Mondrian 2", "Rectangles 1", "Rectangles 2", _
            "Teardrop Insets", "Triangles 1"

                BodiceStyleBtns(1).Enabled = True

                BodiceStyleBtns(3).Enabled = True

                BodiceStyleBtns(4).Enabled = True

            ' Only buttons 1 and 3 are enabled.
            Case "Arcs 1", "Squared Away" 'Combo

                BodiceStyleBtns(1).Enabled = True

                BodiceStyleBtns(3).Enabled = True

        End Select


    End Sub

    Friend Sub SetCollectionsWaistFitOptions()

        '  Date     : 8/19/2013
        '  Called by: SetGarmentOptionsControls

        ' Set Waist Fit
        Select Case udtStyle.WaistFit

            ' WaistFit 2 disables the hip and side-point inputs. Every other value, including 0,
            ' enables them.
            Case 2
                cmbHipEase.Enabled = False

                cmbHipDepth.Enabled = False

                cmbSideWaistPoint.Enabled = False

                cmbSideHipPoint.Enabled = False

            Case Else

                cmbHipEase.Enabled = True

                cmbHipDepth.Enabled = True

                cmbSideWaistPoint.Enabled = True

                cmbSideHipPoint.Enabled = True

        End Select

        'Enable Chest Ease if Oversized Kimono
        Select Case udtStyleText.UStyle

            Case "Oversized Kimono"
                cmbChestEase.Enabled = False

                ' This runs after the waist fit block, so Oversized Kimono turns hip ease back on
                ' even when WaistFit 2 disabled it. Swapping the two blocks would break that.
                cmbHipEase.Enabled = True

            Case Else
                cmbChestEase.Enabled = True

        End Select

        Exit Sub

    End Sub

    Friend Sub CollectionsSetHemTreatmentOptions()

        '  Date     : 1/4/2012
        '  Called by: SetGarmentOptionsControls,
        'FrmLib.SkirtHemBtns_Click, SetCollectionsFrontClosureStyles

        Try

            'Set flag to prevent code execution from this proc
            gbSetHemTreatment = True

            'Disable All Inputs
            cmbGodetHeight.Enabled = False

            cmbGodetWidth.Enabled = False

            cmbRuffleWidth.Enabled = False

            ' All four inputs start disabled, so a treatment code not matched below leaves them
            ' off. The godet height and width are never enabled here.
            cmbRuffleGathers.Enabled = False

            'Garment Categories
            'Dresses & 1 Piece Garments
            Select Case udtStyle.HemlineTreatment

                ' Only treatment 6 offers the godet style buttons. Every other code disables them
                ' again.
                Case 6
                    GodetStyleBtns(1).Enabled = True

                    GodetStyleBtns(2).Enabled = True

                    GodetStyleBtns(3).Enabled = True

                Case Else
                    GodetStyleBtns(1).Enabled = False

                    GodetStyleBtns(2).Enabled = False

                    GodetStyleBtns(3).Enabled = False

            End Select

            Select Case udtStyle.HemlineTreatment

                ' Codes 1 and 6 allow ruffle gathers and ruffle width. Codes 2 to 5 and 7 to 11
                ' allow ruffle width only.
                Case 1, 6
                    cmbRuffleGathers.Enabled = True

                    cmbRuffleWidth.Enabled = True

                Case 2, 3, 4, 7, 8, 9, 10, 11
                    cmbRuffleWidth.Enabled = True

                Case 5
                    cmbRuffleWidth.Enabled = True

            End Select

            'Reset flag to allow execution from this proc
            gbSetHemTreatment = False

            Exit Sub

        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, ex)
        End Try

    End Sub

    Friend Sub SetCollectionsFrontClosureStyles()

        ' Date    : 12/30/2011
        ' Added   : 4/6/2013
        ' Called By: FrmCollectionsLib.UClosureLists_MouseUp
        '
        ' PMB05
        ' 16-12-2020

        Try

            'Set flag to prevent code execution from this proc
            gbSetFrontClosure = True

            ' PMB05 - Set to no closure to get correct default satin set.
            ' Do this before view button disabled
            udtStyle.CollarStyle = 0
            udtStyleText.CollarStyle = "No Collar"


            'Set default to no button selection
            cmbButton.Enabled = False

            'No Zipper/Pullover

            Select Case udtStyle.UClosure

                ' The default above is False, and either this front check or the back check below
                ' can turn the button combo on. Neither check turns it off again.
                Case 1, 2, 7, 8
                    cmbButton.Enabled = True

                Case Else

            End Select

            Select Case udtStyle.BClosure

                Case 3
                    'Back Placket enabled if Back Button on Back Zipper
                    cmbButton.Enabled = True

                Case Else

            End Select

            Select Case udtStyleText.UStyle

                ' black belt, belt sashes and wrapover sashes not called for strapless sari
                Case "Sari Blouse Classic", "Sari Blouse Halter", "Sari Blouse Off Shoulder", _
                     "Sari Blouse Strapless", "Sari Blouse Sundress"
                    ' OK, conditions are met
                Case "Katori Blouse Single", "Katori Blouse Double", "Kator Blouse Center"
            End Select

            Select Case giGarmentType

                Case 20
                    Select Case udtStyleText.UStyle

                        ' black belt, belt sashes and wrapover sashes not called for strapless sari
                        Case "Sari Blouse Classic", "Sari Blouse Halter", "Sari Blouse Off Shoulder", _
                             "Sari Blouse Strapless", "Sari Blouse Sundress", _
                             "Katori Blouse Single", "Katori Blouse Double", "Kator Blouse Center"
                            Select Case udtStyle.UClosure
                                Case 3 ' No back button
                            End Select

                    End Select
                Case 19

                    'Reset Both Front and Back Closure to No Zipper/No Closure
                    'Pull over top
                    Select Case udtStyle.UClosure
                        Case 5  ' No zipper no closure
                            udtStyle.BClosure = 0
                            udtStyleText.BClosure = "No Closure"
                            ' The button array is indexed by the closure code, so BClosure must be
                            ' set before this line. Here code 0 checks the "No Closure" button.
                            BClosureBtns(udtStyle.BClosure).Checked = True
                        Case Else
                            udtStyle.BClosure = 1
                            udtStyleText.BClosure = "Back Zipper"
                            ' Code 1 checks the "Back Zipper" button. For garment type 19 the back
                            ' closure is always left at 0 or 1.
                            BClosureBtns(udtStyle.BClosure).Checked = True


                    End Select


            End Select

            'Change Zipper Type Options

            If (udtStyle.UClosure = 3 Or udtStyle.UClosure = 5 Or udtStyle.BClosure = 1) Then
                cmbZipperType.Enabled = True

            Else
                cmbZipperType.Enabled = False
            End If

            'Reset flag to allow execution from this proc
            gbSetFrontClosure = False

            Exit Sub

        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, ex)
        End Try

    End Sub

    ''' <summary>
    ''' Repeats the button and zipper-type rules of SetCollectionsFrontClosureStyles. It does not
    ''' reset the collar or the back closure.
    ''' </summary>
    Friend Sub SetCollectionsBackClosureStyles()

        ' Date    : 12/30/2011
        ' Called By: FrmLib.Bclosurelists_mouseup
        '
        ' PMB05
        ' 16-12-2020

        Try

            'Set flag to prevent code execution from this proc
            gbSetBackClosure = True

            'Set default to no button selection
            cmbButton.Enabled = False

            'No Zipper/Pullover

            Select Case udtStyle.UClosure

                Case 1, 2, 7, 8
                    cmbButton.Enabled = True

                Case Else

            End Select

            Select Case udtStyle.BClosure

                Case 3
                    'Back Placket enabled if Back Button on Back Zipper
                    cmbButton.Enabled = True

                Case Else

            End Select

            If (udtStyle.UClosure = 3 Or udtStyle.UClosure = 5 Or udtStyle.BClosure = 1) Then
                cmbZipperType.Enabled = True
            Else
                cmbZipperType.Enabled = False
            End If

            'Reset flag to allow execution from this proc
            gbSetBackClosure = False

            Exit Sub

        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, ex)
        End Try

    End Sub

    Friend Sub SetCollectionsBeltStyles()

        'Default: disable Back belt attachment options
        cmbBeltWidth.Enabled = udtStyle.BeltedFront

        Exit Sub

    End Sub

    ''' <summary>
    ''' On sari and katori blouses this enables the waist shape buttons and the belt box. On every
    ''' other style it disables them and resets the stored values.
    ''' </summary>
    Friend Sub EnableSariWaistStyles()

        'Added code so when enabling the sari options the not enabled non sari options are set to zero
        'so they do not print out in the tags or code summary even though they are disabled. Changed 6/11/2011

        Select Case udtStyleText.UStyle

            'Belt option only on sari blouses
            'This code is not in alignment with depth gauge. Do not
            'enable front belted waist option unless the bust point is available.

            ' 25-10-2019

            'Test style below
            'When turned on should have belt options
            'When turned off, should not

            Case "Sari Blouse Classic", "Katori Blouse Single", "Katori Blouse Double", "Katori Blouse Center", _
                "Sari Blouse Halter", "Sari Blouse Sundress", "Sari Blouse Off Shoulder", _
                "Sari Blouse One Shoulder", "Sari Blouse Strapless"

                FWaistShapeBtns(1).Enabled = True

                FWaistShapeBtns(2).Enabled = True

                BWaistShapeBtns(1).Enabled = True

                BWaistShapeBtns(2).Enabled = True

                chkBeltFront.Enabled = True


            Case Else

                'It was oringally enabled but not seperated from the setting in
                ' EnableCollectionsWaistStyles. 6/11/2011
                FWaistShapeBtns(1).Enabled = False

                FWaistShapeBtns(2).Enabled = False

                BWaistShapeBtns(1).Enabled = False

                BWaistShapeBtns(2).Enabled = False

                udtStyle.FWaistStyle = 1
                udtStyle.BWaistStyle = 1
                ' Both waist style codes are set to 1 before these lines, because the code picks
                ' which button gets checked.
                FWaistShapeBtns(udtStyle.FWaistStyle).Checked = True
                BWaistShapeBtns(udtStyle.BWaistStyle).Checked = True

                chkBeltFront.Enabled = False
                'Tried to just disable with the following, breaks code. 7/11/2011
                chkBeltFront.Enabled = False
                ' Unchecking the box and clearing BeltedFront together keeps the belt out of the
                ' saved style. SetCollectionsBeltStyles then disables cmbBeltWidth, since it reads
                ' BeltedFront.
                chkBeltFront.Checked = False
                udtStyle.BeltedFront = False

        End Select

        Exit Sub

    End Sub

    ''' <summary>
    ''' bEnabled sets the state of most length controls. Garment types other than 16, 19 and 20 are
    ''' left unchanged.
    ''' </summary>
    Friend Sub EnableCollectionsLengthOptions(ByVal bEnabled As Boolean)

        ' Purpose: To determine if the sheath length comments should be enabled
        '          Pant length comments should not be enabled.
        ' Created : 6/15/10

        Try

            Select Case giGarmentType

                ' For type 16, sheath length button 1 is always disabled, whatever bEnabled is.
                Case 16
                    SheathLengthBtns(1).Enabled = False

                    SheathLengthBtns(2).Enabled = bEnabled

                    SheathLengthBtns(3).Enabled = bEnabled

                    SheathLengthBtns(4).Enabled = bEnabled

                    SheathLengthBtns(5).Enabled = bEnabled

                    SheathLengthBtns(6).Enabled = bEnabled

                Case 19
                    SheathLengthBtns(1).Enabled = bEnabled

                    SheathLengthBtns(2).Enabled = bEnabled

                    SheathLengthBtns(3).Enabled = bEnabled

                    SheathLengthBtns(4).Enabled = bEnabled

                    SheathLengthBtns(5).Enabled = bEnabled

                    SheathLengthBtns(6).Enabled = bEnabled

                Case 20
                    Select Case udtStyleText.UStyle

                        Case "Afghan Pants", "Churidaar Pants", "Dhoti Pants", "Harem Pants", "Patiala Pants", _
                            "Pegged Harem Pants", "Salwaar Pants", "Slim Harem Pants", "Tulip Pants", _
                            "Wrap Over Pants", "Yoked Harem Pants"

                            ' For pant styles every sheath length button and cmbLength is
                            ' disabled, whatever bEnabled is.
                            SheathLengthBtns(1).Enabled = False

                            SheathLengthBtns(2).Enabled = False

                            SheathLengthBtns(3).Enabled = False

                            SheathLengthBtns(4).Enabled = False

                            SheathLengthBtns(5).Enabled = False

                            SheathLengthBtns(6).Enabled = False

                            cmbLength.Enabled = False

                            'Hide Skirt Length Comments
                            'Clear Global Yoked Skirt Length Measurement
                            'Clear setting Yoked Skirt Length Measurement
                            'Keep skirt Length option on for Yoked Pants 6/11/2011

                            If bEnabled = False And gbLoadStyle = False Then

                                'Keep the pant length option on and recalculate for other pant style choices.

                                udtStyle.PantLenOption = 5
                                udtStyleText.PantLenOption = "Pant"

                                ' Called before the next two lines read udtSetting.PantsFinLength
                                ' and udtSetting.PantHemCir.
                                GetPantLength()

                                ' CInt rounds ties to the even number, so 30.5 shows as 30 and
                                ' 31.5 as 32. A product outside the Integer range raises an
                                ' exception, which the Catch below handles.
                                cmbPantLength.Text = CInt(udtSetting.PantsFinLength * udtGlobal.dUnits).ToString()
                                cmbHemCir.Text = CInt(udtSetting.PantHemCir * udtGlobal.dUnits).ToString()

                            End If

                        Case "Kaftan 1", "Kaftan 2", "Kaftan Asymmetrical", "Kaftan One Shoulder", "Kameez Tunic", "Kurti"
                            SheathLengthBtns(1).Enabled = bEnabled

                            SheathLengthBtns(2).Enabled = bEnabled

                            SheathLengthBtns(3).Enabled = bEnabled

                            SheathLengthBtns(4).Enabled = bEnabled

                            SheathLengthBtns(5).Enabled = bEnabled

                            SheathLengthBtns(6).Enabled = bEnabled

                            cmbLength.Enabled = bEnabled


                        Case "Lehenga Skirt"
                            SheathLengthBtns(1).Enabled = bEnabled

                            SheathLengthBtns(2).Enabled = bEnabled

                            SheathLengthBtns(3).Enabled = bEnabled

                            SheathLengthBtns(4).Enabled = bEnabled

                            SheathLengthBtns(5).Enabled = bEnabled

                            SheathLengthBtns(6).Enabled = bEnabled

                            ' For Lehenga Skirt the buttons follow bEnabled, but cmbLength is
                            ' always disabled.
                            cmbLength.Enabled = False

                        Case Else
                            SheathLengthBtns(1).Enabled = bEnabled

                            SheathLengthBtns(2).Enabled = bEnabled

                            SheathLengthBtns(3).Enabled = bEnabled

                            SheathLengthBtns(4).Enabled = bEnabled

                            SheathLengthBtns(5).Enabled = bEnabled

                            SheathLengthBtns(6).Enabled = bEnabled

                            cmbLength.Enabled = bEnabled

                    End Select

            End Select

            Exit Sub

        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, ex)
        End Try

    End Sub


End Module
