' ResetFrontDartOption, ResetFrontNecklineOption and ResetBackNecklineOption of modResetComponentOptions.vb, the children's rules,
' that only 005 compiles (007 links modResetComponentOptions.vb and takes the women's rules of 013's routines, in
' 013_GarviNia/src/modResetComponentOptions.for007.vb).

Partial Module modResetComponentOptions

    ''' <summary>
    ''' Children's rule: only the Twist style gets the centre bust-cone dart, and every other style
    ''' is reset to no darts. The matching button is checked only for interface style 0.
    ''' </summary>
    Friend Sub ResetFrontDartOption()

        'Change Skirt Front Darts to Center Front
        '   if the style is twist
        Dim strTitle As String

        Try
            strTitle = udtStyleText.UStyle

            Select Case strTitle

                ' The match is on the exact style text, so any other spelling falls to No Darts.
                Case "Twist"
                    '   Remove the hard-coded values and replace with enum selection

                    udtStyle.FDarts = eFrontDart.BUST_CONE
                    udtStyleText.FDarts = "Center"

                Case Else
                    udtStyle.FDarts = eFrontDart.NO_DART
                    udtStyleText.FDarts = "No Darts"

            End Select

            If udtGlobal.InterfaceStyle = 0 Then
                ' The button array is indexed by the dart enum value, and a missing entry is
                ' skipped.
                If UFDartBtns(udtStyle.FDarts) IsNot Nothing Then UFDartBtns(udtStyle.FDarts).Checked = True
            End If

        Catch ex As Exception
            Dim strProc As String
            ' Any error is reported under this method's name through GeneralError rather than
            ' passed to the caller.
            strProc = Reflection.MethodBase.GetCurrentMethod.Name
            GeneralError(strProc, ex)
        End Try

    End Sub

    ''' <summary>
    ''' Sets the front neckline to Jewel. For styles other than Sundress, it also moves wrap
    ''' closures T11 to T14 to single breasted and resets the neck shape. It then updates the
    ''' neckline list and the neck-depth control for the garment type.
    ''' </summary>
    Friend Sub ResetFrontNecklineOption()

        Dim strTitle As String

        Try
            strTitle = udtStyleText.UStyle

            Select Case strTitle

                Case "Sundress"

                    udtStyle.FNeckline = eFrontNeckLine.JEWEL
                    udtStyleText.FNeckline = "Jewel"

                Case Else
                    Select Case udtStyle.UClosure

                        ' Closures T11 to T14 are changed to single breasted with their button
                        ' checked; other closures are left as they are.
                        Case eUpperClosure.T11, eUpperClosure.T12, eUpperClosure.T13, eUpperClosure.T14
                            'Toddler Wrap Dress
                            udtStyle.UClosure = eUpperClosure.SINGLEBREASTED
                            udtStyleText.UClosure = "Single Breasted"

                            UClosureBtns(udtStyle.UClosure).Checked = True

                    End Select

                    udtStyle.FNeckline = eFrontNeckLine.JEWEL

                    'Jewel
                    udtStyleText.FNeckline = "Jewel"
                    ' The neck shape is reset only on this path; Sundress keeps its current shape.
                    AllFormSettings.ResetNeckShape()

            End Select

            ' Infant BBS garments skip the list update; every other type selects the neckline by
            ' its text.
            If giGarmentType <> eGarmentType.INFANT_BBS Then
                lstFNeckStyles.SelectedItem = udtStyleText.FNeckline

            End If

            ' Infants and toddlers each get their own neck-depth routine; every other type falls
            ' to ChangeFrontNeckDepth.
            Select Case giGarmentType

                Case eGarmentType.INFANTS
                    ChangeInfantNeckDepth()

                Case eGarmentType.TODDLERS
                    ChangeToddlerFrontNeckDepth()

                Case Else
                    'Disable the Front Neck Depth Popup
                    ChangeFrontNeckDepth()

            End Select

        Catch ex As Exception
            Dim strProc As String
            strProc = Reflection.MethodBase.GetCurrentMethod.Name
            GeneralError(strProc, ex)
        End Try

    End Sub

    ''' <summary>
    ''' Always sets the back neckline to Jewel. The button is checked only for interface style 0 on
    ''' non-infant garments, and ChangeBackNeckDepth runs in every case.
    ''' </summary>
    Friend Sub ResetBackNecklineOption()

        Try
            udtStyle.BNeckline = eBackNeckline.JEWEL
            udtStyleText.BNeckline = "Jewel"

            If udtGlobal.InterfaceStyle = 0 And giGarmentType <> eGarmentType.INFANTS Then
                If BNeckBtns(udtStyle.BNeckline) IsNot Nothing Then BNeckBtns(udtStyle.BNeckline).Checked = True
            End If

            '   Disable the Back Neck Depth Popup

            ChangeBackNeckDepth()

        Catch ex As Exception
            Dim strProc As String
            strProc = Reflection.MethodBase.GetCurrentMethod.Name
            GeneralError(strProc, ex)
        End Try

    End Sub

End Module
