''' <summary>
''' Enables, disables and resets the swimwear style controls to match the chosen bodice and panty
''' styles, working on shared style records (udtStyle, udtStyleText, udtSetting) and form controls.
''' The bodice routine first applies a common default state and then lets each bodice style override
''' it. The panty routine only switches crotch width and leg cut buttons on or off according to the
''' lower style text.
''' </summary>
Module modSwimwearNavigation
    Friend Sub SetSwimwearBodiceStyles()
        cmbFNeckDepth.Enabled = True
        cmbBNeckDepth.Enabled = True
        cmbStrapWidth.Enabled = True
        cmbCrotchWidth.Enabled = True
        cmbRuffleWidth.Enabled = False
        ' Leg cut buttons are switched on only when UStyle is 1; for any other value their current
        ' enabled state is left as it was.
        If udtStyle.UStyle = 1 Then
            LeotardLegCutBtns(1).Enabled = True
            LeotardLegCutBtns(2).Enabled = True
            LeotardLegCutBtns(3).Enabled = True
            LeotardLegCutBtns(4).Enabled = True
            LeotardLegCutBtns(5).Enabled = True
        End If
        ' Darts start disabled with the first dart button checked and styleline reset to 1 /
        ' "None"; only Tank with UStyle 1 enables them again.
        UFDartBtns(1).Enabled = False
        UFDartBtns(2).Enabled = False
        UFDartBtns(3).Enabled = False
        udtStyle.Styleline = 1
        udtStyleText.Styleline = "None"
        UFDartBtns(1).Checked = True
        ' A bodice text matching no case keeps the defaults set above.
        Select Case udtStyleText.BodiceStyle
            Case "Tank"
                udtStyle.FNeckline = 2
                udtStyle.BNeckline = 2
                ChangeFrontNeckDepth()
                ChangeBackNeckDepth()
                If udtStyle.UStyle = 1 Then
                    UFDartBtns(1).Enabled = True
                    UFDartBtns(2).Enabled = True
                    UFDartBtns(3).Enabled = True
                End If
                Exit Sub
            Case "Bandeau"
                'Tube top with no darts and a strap at  each end and at the center back
                'Front and back neckline depth will be determined by style dimension
                'therefore neckline depth not allowed
                cmbFNeckDepth.Enabled = False
                cmbBNeckDepth.Enabled = False
                cmbStrapWidth.Enabled = True
            Case "Halter"
                cmbStrapWidth.Enabled = False
                cmbFNeckDepth.Enabled = False
                cmbBNeckDepth.Enabled = False
            Case "Flounced"
                udtStyle.FNeckline = 2
                udtStyle.BNeckline = 2
                ChangeFrontNeckDepth()
                ChangeBackNeckDepth()
                ' Flounced disables leg cut 5, so a current leg style of 5 is moved to 1 ("Hip
                ' Cut") and that button checked, keeping the selection off a disabled button.
                LeotardLegCutBtns(5).Enabled = False
                Select Case udtStyle.LeotardLegStyle
                    Case 5
                        udtStyle.LeotardLegStyle = 1
                        udtStyleText.LeotardLegStyle = "Hip Cut"
                        LeotardLegCutBtns(udtStyle.LeotardLegStyle).Checked = True
                End Select
                cmbRuffleWidth.Enabled = True
                ' CInt rounds half to even, so a hip depth of 8.5 gives a FinLength of 8 and 9.5
                ' gives 10.
                udtSetting.FinLength = CInt(udtSetting.HipDepth)
            Case "Cut Out"
                udtStyle.FNeckline = 1
                udtStyle.BNeckline = 1
                ChangeFrontNeckDepth()
                ChangeBackNeckDepth()
        End Select


    End Sub

    ''' <summary>
    ''' A lower style text matching no case leaves every control unchanged; each listed case
    ''' disables leg cut 5.
    ''' </summary>
    Friend Sub SetSwimwearPantyStyleOptions()
        Select Case udtStyleText.LStyle
            Case "Briefs", "Hip Huggers", "Bikinis"
                cmbCrotchWidth.Enabled = True
                LeotardLegCutBtns(1).Enabled = True
                LeotardLegCutBtns(2).Enabled = True
                LeotardLegCutBtns(3).Enabled = True
                LeotardLegCutBtns(4).Enabled = True
                LeotardLegCutBtns(5).Enabled = False
            Case "Shorty"
                cmbCrotchWidth.Enabled = False
                LeotardLegCutBtns(1).Enabled = False
                LeotardLegCutBtns(2).Enabled = False
                LeotardLegCutBtns(3).Enabled = False
                LeotardLegCutBtns(4).Enabled = False
                LeotardLegCutBtns(5).Enabled = False
            Case "String Bikini"
                cmbCrotchWidth.Enabled = True
                LeotardLegCutBtns(1).Enabled = False
                LeotardLegCutBtns(2).Enabled = False
                LeotardLegCutBtns(3).Enabled = False
                LeotardLegCutBtns(4).Enabled = False
                LeotardLegCutBtns(5).Enabled = False
        End Select
    End Sub

End Module
