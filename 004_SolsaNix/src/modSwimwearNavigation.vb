' Keeps the swimwear style editor's buttons, lists and combo boxes consistent with the garment
' being built, by enabling or disabling choices and forcing dependent selections in the shared
' udtStyle and udtStyleText records. The upper style (Maillot, Bikini, Tankini) drives
' SetSwimwearStyles and ResetSwimwearStyles, while bodice, waist length, front darts, leg cut and
' panty style each have a handler that narrows what is left. Whenever a choice is withdrawn, the
' numeric code in udtStyle, its text in udtStyleText and the checked button or list item are set
' together so all three stay in step. While gbLoadStyle is set, several defaults and resets are
' skipped so values from a loaded style survive. ResetSwimwearStyles runs SetSwimwearStyles first
' and then layers per-style rules on top, so its later assignments win.
Option Strict Off
Option Explicit On

Imports DevExpress.XtraEditors
Imports VB = Microsoft.VisualBasic
Module modSwimwearNavigation
	
	
	''' <summary>
	''' Puts controls back to a baseline, then calls SetSwimwearStyles, then applies per-upper-style
	''' overrides, so anything set after that call replaces what SetSwimwearStyles chose. ShelfBra
	''' is cleared first and only set again for Maillot or Tankini with one of the listed bodices,
	''' so a Bikini never keeps it.
	''' </summary>
	Friend Sub ResetSwimwearStyles()
        cmbFNeckDepth.Enabled = True
        cmbBNeckDepth.Enabled = True
        ' Strap width and the three shoulder combos start disabled; SetSwimwearBodiceStyles turns
        ' them back on only for the bodices that use them.
        cmbStrapWidth.Enabled = False
        cmbCrotchWidth.Enabled = True
        cmbCrotchWidth.Enabled = True
        chkCrotchPanel.Enabled = True
		
		udtStyle.ShelfBra = False
		
        cmbShoulderHeight.Enabled = False
        cmbShoulderLength.Enabled = False
        cmbShoulderPoint.Enabled = False
		
		Call SetSwimwearStyles()
		Call EnableLeotardLegStyle(True)
		Call EnableCircleSkirts(False)
		
		Select Case udtStyleText.UStyle
			
			Case "Maillot"
                Call EnableWaistLengths(True)
                Call EnableLeotardSkirt(False)
                udtStyle.LStyle = 0
                udtStyleText.LStyle = "No Skirt"
                ' SetSwimwearStyles has just disabled leg cut 5 for every style, so Maillot has to
                ' reopen it here.
                LeotardLegCutBtns(5).Enabled = True
                ' A Maillot kept on double bust darts (its princess front) loses leg cuts 3 and 5
                ' again, as when the darts were picked.
                Call SetSwimwearDarts()

                Select Case udtStyleText.BodiceStyle
                    Case "Tank", "Bandeau", "Halter", "One Shoulder", "Spaghetti Strap"
                        udtStyle.ShelfBra = True
                End Select

		    Case "Bikini"
                Call EnableWaistLengths(False)
                Call EnableLeotardSkirt(False)
                ' For Bikini the panty rules run before the dart rules, so a Briefs, Hip Huggers
                ' or Bikinis panty can move a stored leg cut 5 back to 1 before the dart check
                ' runs.
                Call SetSwimwearPantyStyleOptions()
                Call SetSwimwearDarts()
                udtStyle.LStyle = 0
                udtStyleText.LStyle = "No Skirt"
			
			Case "Tankini"
                Call EnableWaistLengths(True)

                ' A Tankini is offered a skirt only when it has a waistline (ULength not 0).
                Select Case udtStyle.ULength
                    Case 0
                        Call EnableLeotardSkirt(False)
                    Case Else
                        Call EnableLeotardSkirt(True)
                End Select

                Select Case udtStyleText.BodiceStyle
                    Case "Tank", "Bandeau", "Halter", "One Shoulder", "Spaghetti Strap"
                        udtStyle.ShelfBra = True
                End Select

                ' Lower darts are withdrawn for Tankini here; LDarts is set to 0 and "None" and
                ' button 0 checked, so code, text and button agree.
                LDartBtns(0).Enabled = False
                LDartBtns(1).Enabled = False
                LDartBtns(2).Enabled = False
                udtStyle.LDarts = 0
                udtStyleText.LDarts = "None"
                LDartBtns(udtStyle.LDarts).Checked = True
			
                LeotardLegCutBtns(5).Enabled = False
			    ' The stored leg style must not point at the button just disabled, so a 5 falls
			    ' back to 1, "Hip Cut".
			    If udtStyle.LeotardLegStyle = 5 Then
				    udtStyle.LeotardLegStyle = 1
				    udtStyleText.LeotardLegStyle = "Hip Cut"
				    LeotardLegCutBtns(udtStyle.LeotardLegStyle).Checked = True
			    End If
			
	    End Select
		
	End Sub
	
	''' <summary>
	''' Reloads both neckline lists, applies baseline disables, then enables controls per upper
	''' style, and finishes by recomputing neck depths and neckline combos once every style value
	''' above is settled.
	''' </summary>
	Friend Sub SetSwimwearStyles()
		Call LoadFrontNecklinesListBox()
		Call LoadBackNecklinesListBox()
		
		Call EnableSwimwearBackNecklines(True)
		
		' Waist fit is turned off for every style here; only the Tankini branch below turns it
		' back on.
		Call EnableWaistFit(False, 1)
		
		lstFNeckStyles.Enabled = True
		cmbCfExtension.Enabled = False
		cmbCbExtension.Enabled = False
		
		cmbHipDepth.Enabled = False
		cmbPantyStretch.Enabled = False
		LeotardLegCutBtns(5).Enabled = False
		' Leg cut 5 is withdrawn for all styles up front, and a stored 5 becomes 1, "Hip Cut"; the
		' Maillot branch re-enables button 5, but by then the stored style has already moved to 1.
		If udtStyle.LeotardLegStyle = 5 Then
			udtStyle.LeotardLegStyle = 1
			udtStyleText.LeotardLegStyle = "Hip Cut"
			LeotardLegCutBtns(udtStyle.LeotardLegStyle).Checked = True
		End If
		
		' Outside a style load the bodice defaults to 1, "Tank", and the list selection is synced;
		' during a load the loaded bodice is kept.
		If gbLoadStyle = False Then
			udtStyle.BodiceStyle = 1
			udtStyleText.BodiceStyle = "Tank"
            CType(lstBodiceStyle, BaseListBoxControl).SelectedItem = udtStyleText.BodiceStyle
        End If
		
		Select Case udtStyleText.UStyle
			
			Case "Maillot"
                Call EnableSwimwearPantyStyles(False)
                Call EnableWaistLengths(True)
                ' A Maillot with no waistline loses the skirt; with a waistline (ULength 1 or 2)
                ' the skirt state is left as it was.
                If udtStyle.ULength = 0 Then
                    Call EnableLeotardSkirt(False)
                    udtStyle.LStyle = 0
                    udtStyleText.LStyle = "No Skirt"
                    CType(lstSkirtStyles, BaseListBoxControl).SelectedItem = udtStyleText.LStyle
                End If
                LDartBtns(0).Enabled = False
                LDartBtns(1).Enabled = False
                LDartBtns(2).Enabled = False
                udtStyle.LDarts = 0
                udtStyleText.LDarts = "None"
                LDartBtns(udtStyle.LDarts).Checked = True
                cmbRaiseWaist.Enabled = False
                cmbLength.Enabled = False

                cmbCfDrop.Enabled = False
                'leotard
                LeotardLegCutBtns(5).Enabled = True

            Case "Bikini"
                Call EnableSwimwearPantyStyles(True)
                Call EnableWaistLengths(False)
                ' A Bikini may have a skirt only over Briefs; any other panty resets LStyle to 0,
                ' "No Skirt", and selects that item in the list.
                If udtStyleText.PantyStyle = "Briefs" Then
                    Call EnableLeotardSkirt(True)
                Else
                    Call EnableLeotardSkirt(False)
                    udtStyle.LStyle = 0
                    udtStyleText.LStyle = "No Skirt"
                    CType(lstSkirtStyles, BaseListBoxControl).SelectedItem = udtStyleText.LStyle
                End If
                LDartBtns(0).Enabled = True
                LDartBtns(1).Enabled = True
                LDartBtns(2).Enabled = True
                cmbRaiseWaist.Enabled = True
                cmbLength.Enabled = False
                cmbPantyStretch.Enabled = True
                cmbCfDrop.Enabled = True

            Case "Tankini"
                Call EnableSwimwearPantyStyles(True)
                Call EnableWaistLengths(True)
                Call EnableWaistFit(True, 1)
                ' Tankini with a waistline always gets skirt 1, "Classic", replacing any earlier
                ' skirt choice; for example ULength 1 gives LStyle 1, while ULength 0 gives LStyle
                ' 0.
                If udtStyle.ULength = 0 Then
                    Call EnableLeotardSkirt(False)
                    udtStyle.LStyle = 0
                    udtStyleText.LStyle = "No Skirt"
                    CType(lstSkirtStyles, BaseListBoxControl).SelectedItem = udtStyleText.LStyle
                Else
                    Call EnableLeotardSkirt(True)
                    udtStyle.LStyle = 1
                    udtStyleText.LStyle = "Classic"
                    CType(lstSkirtStyles, BaseListBoxControl).SelectedItem = udtStyleText.LStyle
                End If
                LDartBtns(0).Enabled = True
                LDartBtns(1).Enabled = True
                LDartBtns(2).Enabled = True
                cmbRaiseWaist.Enabled = False
                cmbHipDepth.Enabled = True
                cmbLength.Enabled = True
                cmbCfExtension.Enabled = True
                cmbCbExtension.Enabled = True
                cmbPantyStretch.Enabled = True
                cmbCfDrop.Enabled = True

        End Select

        'Set necklines
        If gbLoadStyle = False Then Call ResetFrontNecklineOption()
        ' Depths are recomputed after the optional front neckline reset so they follow the final
        ' neckline.
        Call ChangeFrontNeckDepth()
        Call ChangeBackNeckDepth()
        Call EnableNecklineCombos()
		
	End Sub
	
	''' <summary>
	''' Reacts to a new ULength. Example: a Tankini with ULength 2 gets the skirt enabled, LWaist 1,
	''' LDarts 0 and LStyle 1 "Classic", and the raise-waist combo enabled because ULength is 2.
	''' </summary>
	Friend Sub SetSwimwearBodiceLength()
		
		Select Case udtStyle.ULength
			Case 0 'No Waistline
				' With no waistline no style can have a skirt, so LStyle is reset to 0, "No
				' Skirt", after the per-style dart handling.
				Call EnableLeotardSkirt(False)
				
				Select Case udtStyleText.UStyle
					Case "Bikini"
                        LDartBtns(0).Enabled = True
                        LDartBtns(1).Enabled = True
                        LDartBtns(2).Enabled = True
                    Case "Tankini", "Maillot"
                        LDartBtns(0).Enabled = False
                        LDartBtns(1).Enabled = False
                        LDartBtns(2).Enabled = False
                        udtStyle.LDarts = 0
                        udtStyleText.LDarts = "None"
                        LDartBtns(udtStyle.LDarts).Checked = True
                End Select

                udtStyle.LStyle = 0
                udtStyleText.LStyle = "No Skirt"
                CType(lstSkirtStyles, BaseListBoxControl).SelectedItem = udtStyleText.LStyle
			Case 1, 2 'Tankini with Briefs or Bikini Line, Maillot
				Select Case udtStyleText.UStyle
					Case "Tankini"
                        Call EnableLeotardSkirt(True)
                        ' LWaist is set only here, and only for a Tankini with a waistline.
                        udtStyle.LWaist = 1
                        LDartBtns(0).Enabled = False
                        LDartBtns(1).Enabled = False
                        LDartBtns(2).Enabled = False
                        udtStyle.LDarts = 0
                        udtStyleText.LDarts = "None"
                        LDartBtns(udtStyle.LDarts).Checked = True
                        udtStyle.LStyle = 1
                        udtStyleText.LStyle = "Classic"
                        CType(lstSkirtStyles, BaseListBoxControl).SelectedItem = udtStyleText.LStyle
                    ' A Maillot with a waistline gains the lower dart buttons but still gets no
                    ' skirt.
                    Case "Maillot"
                        Call EnableLeotardSkirt(False)
                        LDartBtns(0).Enabled = True
                        LDartBtns(1).Enabled = True
                        LDartBtns(2).Enabled = True
                End Select
        End Select
        ' Raise waist depends only on ULength 2, whatever the style, so running this after
        ' SetSwimwearStyles overrides that method's Bikini setting; for example a Bikini with
        ' ULength 0 ends with it disabled.
        If udtStyle.ULength = 2 Then
            cmbRaiseWaist.Enabled = True
        Else
            cmbRaiseWaist.Enabled = False
        End If
    End Sub
	
	''' <summary>
	''' Maps the front dart code to torso dart counts and adjusts the leg cuts to match; FDarts
	''' values other than 0 and 1 change nothing.
	''' </summary>
	Friend Sub SetSwimwearDarts()
		
		Select Case udtStyle.FDarts
			Case 0 'No Darts
				udtStyle.NumFTorsoDarts = 0
				udtStyle.NumBTorsoDarts = 0
				' Only a Maillot gets cuts 3 and 5 back when darts are removed; other styles keep
				' whatever state those buttons had.
				If udtStyleText.UStyle = "Maillot" Then
					LeotardLegCutBtns(3).Enabled = True
					LeotardLegCutBtns(5).Enabled = True
				End If
			Case 1 'Double Bust Darts
				udtStyle.NumFTorsoDarts = 1
				udtStyle.NumBTorsoDarts = 1
				
                LeotardLegCutBtns(3).Enabled = False
                LeotardLegCutBtns(5).Enabled = False
                ' A stored leg style of 3 or 5 would name a disabled button, so it falls back to
                ' 1, "Hip Cut".
                If udtStyle.LeotardLegStyle = 3 Or udtStyle.LeotardLegStyle = 5 Then
					udtStyle.LeotardLegStyle = 1
					udtStyleText.LeotardLegStyle = "Hip Cut"
					LeotardLegCutBtns(udtStyle.LeotardLegStyle).Checked = True
				End If
				
				' Back neckline 7 is reset whenever double bust darts are chosen.
				If udtStyle.BNeckline = 7 Then
					Call ResetBackNecklineOption()
				End If
		End Select
		
	End Sub
	
	''' <summary>
	''' Starts from default enables, then applies per-bodice rules. bEnableFN and bEnableBN collect
	''' whether each neckline list stays usable and are applied after the Select, so they override
	''' the lstBNeckStyles state that EnableSwimwearBackNecklines set inside a branch.
	''' </summary>
	Friend Sub SetSwimwearBodiceStyles()

        Dim bEnableFN As Boolean = True
        Dim bEnableBN As Boolean = True

        cmbFNeckDepth.Enabled = True
        cmbBNeckDepth.Enabled = True
        cmbStrapWidth.Enabled = False
        cmbCrotchWidth.Enabled = True
        cmbShoulderHeight.Enabled = False
        cmbShoulderLength.Enabled = False
        cmbShoulderPoint.Enabled = False

        Select Case udtStyleText.UStyle
            Case "Maillot"
                ULengthBtns(0).Enabled = True
                ULengthBtns(1).Enabled = True
                ULengthBtns(2).Enabled = True
                Dim i As Integer
                ' Maillot reopens leg cuts 1 to 6, including 5, which the Cut Out, One Shoulder
                ' and Ballerina branches below withdraw again.
                For i = 1 To 6
                    LeotardLegCutBtns(i).Enabled = True
                Next i

            Case "Tankini"
                ' A Tankini only gets length button 2 back; buttons 0 and 1 keep their current
                ' state.
                ULengthBtns(2).Enabled = True

        End Select

		' Front darts are cleared to 0, "None", and back darts to 0 for every bodice before the
		' branches; only some branches re-enable the dart buttons.
		UFDartBtns(0).Enabled = False
		UFDartBtns(1).Enabled = False
		udtStyle.FDarts = 0
		udtStyleText.FDarts = "None"
		UFDartBtns(udtStyle.FDarts).Checked = True
		udtStyle.BDarts = 0
		udtStyleText.BDarts = "None"
		
		Select Case udtStyleText.BodiceStyle
			Case "Tank"
                Call EnableSwimwearBackNecklines(True)

                ' Tank sets both neckline codes to 1 and recomputes the depths straight away so
                ' they match the new codes.
                udtStyle.FNeckline = 1
				udtStyle.BNeckline = 1
				Call ChangeFrontNeckDepth()
				Call ChangeBackNeckDepth()

                UFDartBtns(0).Enabled = True
                UFDartBtns(1).Enabled = True
                cmbShoulderHeight.Enabled = True
                cmbShoulderLength.Enabled = True
                cmbShoulderPoint.Enabled = True

            Case "Bandeau"
                bEnableFN = False
                Call EnableSwimwearBackNecklines(False)
                UFDartBtns(0).Enabled = True
                UFDartBtns(1).Enabled = True
                cmbFNeckDepth.Enabled = False
                cmbBNeckDepth.Enabled = False
                cmbNeckPoint.Enabled = False
                cmbNeckWidth.Enabled = False
                cmbStrapWidth.Enabled = True

            Case "Halter"
                bEnableBN = False
                Call EnableSwimwearBackNecklines(False)
                UFDartBtns(0).Enabled = True
                UFDartBtns(1).Enabled = True
                cmbStrapWidth.Enabled = False

            ' Cut Out clears front darts and both necklines through the reset helpers, removes
            ' skirt and waist lengths, and withdraws leg cut 5.
            Case "Cut Out"
                Call EnableSwimwearBackNecklines(True)
                Call EnableLeotardSkirt(False)
                Call EnableWaistLengths(False)
                Call ResetFrontDartOption()
                Call ResetFrontNecklineOption()
                Call ResetBackNecklineOption()
                udtStyle.BDarts = 0
                UFDartBtns(0).Enabled = False
                UFDartBtns(1).Enabled = False

                cmbShoulderHeight.Enabled = True
                cmbShoulderLength.Enabled = True
                cmbShoulderPoint.Enabled = True

                LeotardLegCutBtns(5).Enabled = False
                If udtStyle.LeotardLegStyle = 5 Then
                    udtStyle.LeotardLegStyle = 1
                    udtStyleText.LeotardLegStyle = "Hip Cut"
                    LeotardLegCutBtns(udtStyle.LeotardLegStyle).Checked = True
                End If

            Case "Plunge"
                bEnableFN = False
                bEnableBN = False
                Call EnableSwimwearBackNecklines(False)
                Call EnableLeotardSkirt(False)
                Call EnableWaistLengths(False)
                Call ResetFrontDartOption()
                cmbFNeckDepth.Enabled = False
                cmbBNeckDepth.Enabled = False

                udtStyle.BDarts = 0
                UFDartBtns(0).Enabled = False
                UFDartBtns(1).Enabled = False

                cmbShoulderHeight.Enabled = True
                cmbShoulderLength.Enabled = True
                cmbShoulderPoint.Enabled = True

            Case "Inset Bra Top"
                bEnableFN = False
                bEnableBN = False
                Call EnableSwimwearBackNecklines(False)
                Call EnableLeotardSkirt(False)
                Call EnableWaistLengths(False)
                Call ResetFrontDartOption()
                UFDartBtns(0).Enabled = False
                UFDartBtns(1).Enabled = False
                cmbFNeckDepth.Enabled = False
                cmbBNeckDepth.Enabled = False
                cmbNeckPoint.Enabled = False
                cmbNeckWidth.Enabled = False
                cmbStrapWidth.Enabled = True

            Case "One Shoulder"
                bEnableFN = False
                bEnableBN = False
                Call EnableSwimwearBackNecklines(False)

                cmbFNeckDepth.Enabled = False
                cmbBNeckDepth.Enabled = False
                udtStyle.BDarts = 0

                LeotardLegCutBtns(5).Enabled = False
                If udtStyle.LeotardLegStyle = 5 Then
                    udtStyle.LeotardLegStyle = 1
                    udtStyleText.LeotardLegStyle = "Hip Cut"
                    LeotardLegCutBtns(udtStyle.LeotardLegStyle).Checked = True
                End If

                cmbShoulderHeight.Enabled = True
                cmbShoulderLength.Enabled = True
                cmbShoulderPoint.Enabled = True

            Case "Ballerina"
                bEnableFN = False
                bEnableBN = False
                Call EnableSwimwearBackNecklines(False)
                Call EnableWaistLengths(True)
                Call ResetFrontDartOption()

                ' Ballerina disallows length 2: a stored 2 becomes 0, "No Waistline". The skirt
                ' then survives only with ULength 1, so a former 2 also ends with LStyle 0, "No
                ' Skirt".
                ULengthBtns(2).Enabled = False
                If udtStyle.ULength = 2 Then
                    udtStyle.ULength = 0
                    udtStyleText.ULength = "No Waistline"
                    ULengthBtns(udtStyle.ULength).Checked = True
                End If
                If udtStyle.ULength <> 1 Then
                    Call EnableLeotardSkirt(False)
                    udtStyle.LStyle = 0
                    udtStyleText.LStyle = "No Skirt"
                    CType(lstSkirtStyles, BaseListBoxControl).SelectedItem = udtStyleText.LStyle
                End If
                UFDartBtns(0).Enabled = False
                UFDartBtns(1).Enabled = False
                LeotardLegCutBtns(5).Enabled = False
                If udtStyle.LeotardLegStyle = 5 Then
                    udtStyle.LeotardLegStyle = 1
                    udtStyleText.LeotardLegStyle = "Hip Cut"
                    LeotardLegCutBtns(udtStyle.LeotardLegStyle).Checked = True
                End If
                udtStyle.BDarts = 0

                cmbShoulderHeight.Enabled = True
                cmbShoulderLength.Enabled = True
                cmbShoulderPoint.Enabled = True

            Case "Spaghetti Strap"
                ' Spaghetti Strap keeps the front list but resets both necklines here;
                ' EnableSwimwearBackNecklines skips its own back reset for this bodice, so this
                ' call is the one that applies.
                bEnableFN = True
                bEnableBN = False
                Call EnableSwimwearBackNecklines(False)

                Call ResetFrontNecklineOption()
                Call ResetBackNecklineOption()

                UFDartBtns(0).Enabled = True
                UFDartBtns(1).Enabled = True
                cmbStrapWidth.Enabled = True

            Case "String", "Gathered Band", "Horizontal Bra", "Seamless"
                bEnableFN = False
                Call EnableSwimwearBackNecklines(False)
                cmbStrapWidth.Enabled = True

                ' String also forces leg style 1, "Hip Cut", in both code and text.
                If udtStyleText.BodiceStyle = "String" Then
                    udtStyle.LeotardLegStyle = 1
                    udtStyleText.LeotardLegStyle = "Hip Cut"
                End If

        End Select
        ' Applied after the Select so the flags decide the final list state; the lists are
        ' reloaded after the neckline codes above are set.
        lstFNeckStyles.Enabled = bEnableFN
        lstBNeckStyles.Enabled = bEnableBN
        Call LoadFrontNecklinesListBox()
        Call LoadBackNecklinesListBox()

        Call EnableNeckShape()

	End Sub
	
	''' <summary>
	''' Leg cuts 5 and 6 rule out crotch width, crotch panel and lower darts, with LDarts forced to
	''' 0. Other cuts restore the crotch controls. Darts come back for a Maillot only with ULength 1
	''' or 2, and always for Bikini and Tankini; a Maillot with ULength 0 keeps its dart buttons as
	''' they were.
	''' </summary>
	Friend Sub SetSwimwearLeotardLegStyleOptions()
		
		Select Case udtStyle.LeotardLegStyle
			Case 5, 6
				cmbCrotchWidth.Enabled = False
				chkCrotchPanel.Enabled = False
				LDartBtns(0).Enabled = False
				LDartBtns(1).Enabled = False
				LDartBtns(2).Enabled = False
				udtStyle.LDarts = 0
				udtStyleText.LDarts = "None"
				LDartBtns(udtStyle.LDarts).Checked = True
			Case Else
				cmbCrotchWidth.Enabled = True
				chkCrotchPanel.Enabled = True
				Select Case udtStyleText.UStyle
					Case "Maillot"
						Select Case udtStyle.ULength
							Case 1, 2
								LDartBtns(0).Enabled = True
								LDartBtns(1).Enabled = True
								LDartBtns(2).Enabled = True
						End Select
					Case "Bikini", "Tankini"
						LDartBtns(0).Enabled = True
						LDartBtns(1).Enabled = True
						LDartBtns(2).Enabled = True
				End Select
		End Select
		
	End Sub
	
	''' <summary>
	''' Applies the Bikini skirt rule first and then the per-panty rules. Example: Thong disables
	''' leg styles, sets LDarts to 0, turns off crotch controls and zeroes the center-front drop.
	''' </summary>
	Friend Sub SetSwimwearPantyStyleOptions()
		Select Case udtStyleText.UStyle
			Case "Bikini"
				If udtStyleText.PantyStyle = "Briefs" Then
					Call EnableLeotardSkirt(True)
				Else
					Call EnableLeotardSkirt(False)
				End If
			Case Else
				'skip
		End Select
		
		Select Case udtStyleText.PantyStyle
			Case "Briefs", "Hip Huggers", "Bikinis"
				Call EnableLeotardLegStyle(True)
				LDartBtns(0).Enabled = True
				LDartBtns(1).Enabled = True
				LDartBtns(2).Enabled = True
				' These panties cannot use leg cut 5; a stored 5 becomes 1, "Hip Cut".
				LeotardLegCutBtns(5).Enabled = False
				If udtStyle.LeotardLegStyle = 5 Then
					udtStyle.LeotardLegStyle = 1
					udtStyleText.LeotardLegStyle = "Hip Cut"
					LeotardLegCutBtns(udtStyle.LeotardLegStyle).Checked = True
				End If
				cmbCfDrop.Enabled = True
				
				chkCrotchPanel.Enabled = True
				cmbCrotchWidth.Enabled = True
			Case "Shorty", "Thong"
				Call EnableLeotardLegStyle(False)
				LDartBtns(0).Enabled = False
				LDartBtns(1).Enabled = False
				LDartBtns(2).Enabled = False
				udtStyle.LDarts = 0
				udtStyleText.LDarts = "None"
				LDartBtns(udtStyle.LDarts).Checked = True
				cmbCrotchWidth.Enabled = False
				chkCrotchPanel.Enabled = False
				cmbCfDrop.Enabled = False
				' The combo text and udtSetting.CfDrop are both zeroed so the display and the
				' stored setting agree.
				CType(cmbCfDrop, TextEdit).Text = "0"
                udtSetting.CfDrop = 0
            ' String Bikini is handled like Shorty and Thong, except that crotch width stays
            ' enabled.
            Case "String Bikini"
				Call EnableLeotardLegStyle(False)
				LDartBtns(0).Enabled = False
				LDartBtns(1).Enabled = False
				LDartBtns(2).Enabled = False
				udtStyle.LDarts = 0
				udtStyleText.LDarts = "None"
				LDartBtns(udtStyle.LDarts).Checked = True
				cmbCrotchWidth.Enabled = True
				chkCrotchPanel.Enabled = False
				cmbCfDrop.Enabled = False
				CType(cmbCfDrop, TextEdit).Text = "0"
                udtSetting.CfDrop = 0
        End Select
	End Sub
	
	Friend Sub EnableSwimwearPantyStyles(ByVal bEnabled As Boolean)

        ' Only buttons 1 to 6 are toggled; index 0 is left alone.
        PantyBtns(1).Enabled = bEnabled
        PantyBtns(2).Enabled = bEnabled
        PantyBtns(3).Enabled = bEnabled
        PantyBtns(4).Enabled = bEnabled
        PantyBtns(5).Enabled = bEnabled
        PantyBtns(6).Enabled = bEnabled

        ' Outside a style load, disabling the panty styles also puts the selection back on button
        ' 1 and sets udtStyle.PantyStyle to 1.
        If gbLoadStyle = False And bEnabled = False Then
            udtStyle.PantyStyle = 1
            udtStyleText.PantyStyle = "Briefs"
            PantyBtns(udtStyle.PantyStyle).Checked = True
        End If

	End Sub
	
	''' <summary>
	''' Sets the back neckline list state, and when disabling outside a load resets the back
	''' neckline, except for Spaghetti Strap, whose reset is done in SetSwimwearBodiceStyles.
	''' </summary>
	Friend Sub EnableSwimwearBackNecklines(ByVal bEnabled As Boolean)
		Try
			lstBNeckStyles.Enabled = bEnabled
			If bEnabled = False And gbLoadStyle = False Then
				If udtStyleText.BodiceStyle <> "Spaghetti Strap" Then
					If bEnabled = False And gbLoadStyle = False Then Call ResetBackNecklineOption()
				End If
			End If
			Call EnableNecklineCombos()
			
		Catch ex As System.Exception
			' Exceptions are reported to GeneralError with this method's name and not rethrown, so
			' the caller carries on.
			Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
			GeneralError(sProcName, ex)
		End Try
	End Sub
	
	''' <summary>
	''' Holds gbSetFrontNeck True while the front neckline change is applied and clears it after the
	''' last step.
	''' </summary>
	Friend Sub SetSwimwearFrontNeckStyles()
		
        Try

            gbSetFrontNeck = True

            Call LoadFrontNecklinesListBox()

            cmbShoulderLength.Enabled = True

            ' Front necklines 1 to 5, 8 and 9 cannot pair with back neckline 4 ("Straight"), which
            ' becomes 1, "Jewel". Front 6 or 7 instead disables the back list and forces BNeckline
            ' 4; for example front 7 gives back 4.
            Select Case udtStyle.FNeckline
                Case 1, 2, 3, 4, 5, 8, 9

                    Select Case udtStyleText.BodiceStyle
                        Case "Tank", "Cut Out"
                            ' Back necklines are reopened only for Tank and Cut Out bodices.
                            Call EnableBackNecklines(True)
                        Case Else

                    End Select

                    Select Case udtStyle.BNeckline
                        Case 4 'Straight

                            udtStyle.BNeckline = 1
                            udtStyleText.BNeckline = "Jewel"
                            CType(lstBNeckStyles, BaseListBoxControl).SelectedItem = udtStyleText.BNeckline
                    End Select

                Case 7
                    Call EnableBackNecklines(False)
                    udtStyle.BNeckline = 4
                Case 6
                    Call EnableBackNecklines(False)
                    udtStyle.BNeckline = 4

            End Select

            ' Neck shape and front depth are recomputed after the back neckline adjustments so
            ' they see the final pair.
            Call EnableNeckShape()
            Call ChangeFrontNeckDepth()

            Call EnableNecklineCombos()

            gbSetFrontNeck = False

        Catch ex As System.Exception
			Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
			GeneralError(sProcName, ex)
		End Try
	End Sub
	
	''' <summary>
	''' Holds gbSetBackNeck True while the back list is reloaded and the depth, combos and neck
	''' shape are recomputed, then clears it.
	''' </summary>
	Friend Sub SetSwimwearBackNeckStyles()
		
		Try
			
			gbSetBackNeck = True
			
			Call LoadBackNecklinesListBox()
			Call ChangeBackNeckDepth()
			
			Call EnableNecklineCombos()
			
			Call EnableNeckShape()

			gbSetBackNeck = False
		Catch ex As System.Exception
			Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
			GeneralError(sProcName, ex)
		End Try
		
	End Sub
End Module
