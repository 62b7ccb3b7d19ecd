' Puts individual garment style options back to default values, writing each numeric code into
' udtStyle and its matching label into udtStyleText so the two stay in step. Each routine then
' updates the interface: in the classic layout it checks the matching option button or selects the
' list entry. The neckline resets also recompute neck depth through either the designer or the
' classic routine. The front closure reset reads the current collar, style and front neckline, so
' those must already be set before it runs, and it copies its result to the lower closure. The
' collar and sleeve resets do nothing while gbLoadStyle is True.
Imports CADEngineCameo.Draw
Imports CADEngineCameo.GeneralUtilities
Imports DevExpress.XtraEditors
Imports DevExpress.XtraRichEdit.Utils
Imports System.Drawing.Printing
Imports System.Reflection
Imports DevExpress.XtraEditors.Mask.MaskProperties
Imports CADEngineCameo.Enums
Imports System.CodeDom

Module modResetComponentOptions
    ''' <summary>
    ''' A True argument clears the stored name and description and hides the status bar item; False
    ''' leaves the name unchanged and shows it after a "Style Name: " prefix.
    ''' </summary>
    Friend Sub ResetStyleName(bEnabled As Boolean)
        If bEnabled = True Then
            udtStyle.StyleName = String.Empty
            udtStyle.Description = String.Empty
            frmMain.sbStyleName.Caption = udtStyle.StyleName
            frmMain.sbStyleName.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
        Else
            frmMain.sbStyleName.Caption = "Style Name: " & udtStyle.StyleName
            frmMain.sbStyleName.Visibility = DevExpress.XtraBars.BarItemVisibility.Always
        End If
    End Sub
    ''' <summary>
    ''' Sets the front dart code to 0 and its label to "No Styleline", or to "None" when
    ''' giGarmentType is 12; in the classic layout the button at index 0 of UFDartBtns is then
    ''' checked.
    ''' </summary>
    Friend Sub ResetFrontDartOption()
        'updates the style with a specified dart style
        udtStyle.FDarts = 0
        udtStyleText.FDarts = "No Styleline"

        If giGarmentType = 12 Then
            udtStyleText.FDarts = "None"
        End If
        If Not UFDartBtns(udtStyle.FDarts) Is Nothing And udtGlobal.InterfaceStyle = gciClassic Then
            UFDartBtns(udtStyle.FDarts).Checked = True
        End If
    End Sub
    ''' <summary>
    ''' Mirrors the front dart reset for the back darts, using UBDartBtns.
    ''' </summary>
    Friend Sub ResetBackDartOption()
        'updates the style with a specified dart style
        udtStyle.BDarts = 0
        udtStyleText.BDarts = "No Styleline"
        If giGarmentType = 12 Then
            udtStyleText.BDarts = "None"
        End If
        If Not UBDartBtns(udtStyle.BDarts) Is Nothing And udtGlobal.InterfaceStyle = gciClassic Then
            UBDartBtns(udtStyle.BDarts).Checked = True
        End If
    End Sub
    ''' <summary>
    ''' A "Spaghetti Strap" bodice gets a scoop neckline and any other cut gets jewel. On the jewel
    ''' path, upper closure codes 11 through 14 are first replaced by single breasted, and that
    ''' button is checked whatever the interface style.
    ''' </summary>
    Friend Sub ResetFrontNecklineOption()

        'called from LoadStyle to recreate neckline choices on styles
        Dim sGarmentCut As String = udtStyleText.BodiceStyle

        Select Case sGarmentCut
            Case "Spaghetti Strap"
                udtStyle.FNeckline = gciSCOOP
                udtStyleText.FNeckline = "Scoop"
            Case Else
                Select Case udtStyle.UClosure
                    Case 11 To 14
                        udtStyle.UClosure = gciSINGLE_BREASTED
                        udtStyleText.UClosure = "Single Breasted"
                        UClosureBtns(udtStyle.UClosure).Checked = True
                End Select

                udtStyle.FNeckline = gciJEWEL
                udtStyleText.FNeckline = "Jewel"

                ' Neck control positions are reset only in the classic layout, and only on the
                ' jewel path.
                If udtGlobal.InterfaceStyle = gciClassic Then
                    'reset neck control positions
                    ResetNeckShape()
                End If
        End Select

        If Not lstFNeckStyles Is Nothing And udtGlobal.InterfaceStyle = gciClassic Then
            lstFNeckStyles.SelectedItem = udtStyleText.FNeckline
        End If

        ' Runs after the neckline code and label are assigned, in both layouts.
        Select Case udtGlobal.InterfaceStyle
            Case gciDesigner
                ChangeDesignerFrontNeckDepth()

            Case Else
                ChangeFrontNeckDepth()

        End Select

    End Sub
    Friend Sub ResetBackNecklineOption()
        'called from LoadStyle to recreate neckline choices on styles
        Dim sGarmentCut As String = udtStyleText.BodiceStyle

        ' Uses the same bodice test as the front reset, but the back scoop is the literal code 2
        ' rather than gciSCOOP.
        Select Case sGarmentCut
            Case "Spaghetti Strap"
                udtStyle.BNeckline = 2 ' the back neckline's Scoop (GetBackNeckTag)
                udtStyleText.BNeckline = "Scoop"
            Case Else
                udtStyle.BNeckline = gciJEWEL
                udtStyleText.BNeckline = "Jewel"
        End Select

        If Not lstBNeckStyles Is Nothing And udtGlobal.InterfaceStyle = gciClassic Then
            lstBNeckStyles.SelectedItem = udtStyleText.BNeckline
        End If
        Select Case udtGlobal.InterfaceStyle
            Case gciDesigner
                ChangeDesignerBackNeckDepth()

            Case Else
                ChangeBackNeckDepth()
        End Select

    End Sub
    ''' <summary>
    ''' Resets the closure style under certain circumstances or when the style changes
    ''' </summary>
    Friend Sub ResetFrontClosureOption()
        ' The checks run in the order collar, style, then front neckline, so a later match
        ' overrides an earlier one. For example, a "Bodysuit" with front neckline 48 first gets
        ' gciZIP_BUTTON, which the neckline rule keeps unless it equals gciSINGLE_BREASTED or lies
        ' in 20 to 22.
        Try
            'updates the style for a specified closure style
            Select Case udtStyle.CollarStyle
                Case 33
                    udtStyle.UClosure = gciFRONT_OPENING
                    udtStyleText.UClosure = "Front Opening"
            End Select

            'options per style
            Select Case udtStyleText.UStyle

                Case "Bodysuit"
                    udtStyle.UClosure = gciZIP_BUTTON
                    udtStyleText.UClosure = "Front Zipper"


                Case "Scarf Wrap"
                    udtStyle.UClosure = gciNO_UCL
                    udtStyleText.UClosure = "No Closure"

            End Select

            ' Neckline rules narrow the allowed closures. With neckline 10, an upper closure of 20
            ' becomes single breasted; with neckline 2 the same 20 is kept and only 21 or 22 are
            ' changed. Necklines 22, 23, 25, 26, 37, 46, 63 and 100 always clear the closure.
            Select Case udtStyle.FNeckline
                Case 48
                    Select Case udtStyle.UClosure
                        Case gciSINGLE_BREASTED, 20 To 22
                            udtStyle.UClosure = gciNO_UCL
                            udtStyleText.UClosure = "No Closure"
                    End Select

                Case 10, 11, 12, 13, 17, 36, 38, 39, 40, 42, 45
                    Select Case udtStyle.UClosure
                        Case 20 To 22
                            udtStyle.UClosure = gciSINGLE_BREASTED
                            udtStyleText.UClosure = "Single Breasted"
                    End Select

                Case 2, 4, 5, 7, 8, 16, 21, 27, 28, 33, 34, 35, 41, 43, 44, 47, 49, 50
                    Select Case udtStyle.UClosure
                        Case 21, 22
                            udtStyle.UClosure = gciSINGLE_BREASTED
                            udtStyleText.UClosure = "Single Breasted"
                    End Select

                Case 22, 23, 25, 26, 37, 46, 63, 100
                    udtStyle.UClosure = gciNO_UCL
                    udtStyleText.UClosure = "No Closure"

            End Select
            'updates control
            udtStyle.LClosure = udtStyle.UClosure
            udtStyleText.LClosure = udtStyleText.UClosure

            If udtGlobal.InterfaceStyle = gciClassic Then
                UClosureBtns(udtStyle.UClosure).Checked = True
            End If

        Catch ex As Exception
            Dim sProcName As String
            'gets the current procedure name
            sProcName = System.Reflection.MethodBase.GetCurrentMethod.Name
            GeneralError(sProcName, ex)
        End Try
    End Sub
    ''' <summary>
    ''' Victorian and Bustier styles get a back zipper. Every other style is first set to no back
    ''' closure and then passed through the back neckline check.
    ''' </summary>
    Friend Sub ResetBackClosureOption()
        Try
            Select Case udtStyleText.UStyle
                Case "Victorian", "Bustier"
                    udtStyle.BClosure = gciZIP_CENTER_BACK
                    udtStyleText.BClosure = "Back Zipper"
                Case Else
                    udtStyle.BClosure = gciNO_CENTER_BACK
                    udtStyleText.BClosure = "No Closure"
                    Select Case udtStyle.BNeckline
                        Case 14, 15, 22, 24, 27, 30, 31, 41, 44
                            Select Case udtStyle.BClosure
                                Case 2, 4
                                    udtStyle.BClosure = gciZIP_CENTER_BACK
                                    udtStyleText.BClosure = "Back Zipper"
                            End Select
                    End Select
            End Select

            ' Only the classic layout has back closure buttons to sync.
            If udtGlobal.InterfaceStyle = gciClassic Then
                BClosureBtns(udtStyle.BClosure).Checked = True
            End If
        Catch ex As Exception
            Dim sProcName As String
            'gets the current procedure name
            sProcName = System.Reflection.MethodBase.GetCurrentMethod.Name
            GeneralError(sProcName, ex)
        End Try
    End Sub
    ''' <summary>
    ''' Runs only when gbLoadStyle is False; otherwise the current collar is left untouched. The
    ''' collar list is updated only in the classic layout.
    ''' </summary>
    Friend Sub ResetCollarOption()
        If gbLoadStyle = False Then
            'updates the style for a specified Collar style
            udtStyle.CollarStyle = gciNO_COLLAR
            udtStyleText.CollarStyle = "No Collar"
            If udtGlobal.InterfaceStyle = gciClassic Then
                lstCollarStyles.SelectedItem = udtStyleText.CollarStyle
            End If

        End If

    End Sub
    ''' <summary>
    ''' Uses the same gbLoadStyle condition as the collar reset. gdCapDiff is zeroed in the same
    ''' step, so the cap difference and the sleeve choice are reset together.
    ''' </summary>
    Friend Sub ResetSleeveOption()
        If gbLoadStyle = False Then
            'updates the style for a specified sleeve
            gdCapDiff = 0#
            udtStyle.SleeveStyle = giNO_SLEEVE
            udtStyleText.SleeveStyle = "No Sleeve"
            If udtGlobal.InterfaceStyle = gciClassic Then
                lstSleeveStyles.SelectedItem = udtStyleText.SleeveStyle
            End If

        End If
    End Sub


End Module
