' modSkirtNavigation routines of modSkirtNavigation.vb that 004 also compile (linked).
Option Strict Off
Option Explicit On
Imports CADEngineCameo.NET
Imports DevExpress.XtraBars
Imports DevExpress.XtraEditors

Partial Module modSkirtNavigation

    ''' <summary>
    ''' Enables the pleat checkboxes that suit the current closure and skirt style. Apart from the
    ''' gathered back-kick rule at the end, it only switches controls on, so the reset below is what
    ''' clears pleats left from an earlier style.
    ''' </summary>
    Friend Sub EnableSkirtPleatsByStyle()
        Dim sClosure As String

        Try
            ' Outside a style load, all five pleat checkboxes and their matching udtStyle flags
            ' are cleared before any are re-enabled. During a load this is skipped, so the loaded
            ' pleat choices and current enables are kept.
            If Not gbLoadStyle Then
                chkCfBoxPleat.Enabled = False
                chkFKickPleat.Enabled = False
                chkCbBoxPleat.Enabled = False
                chkBKickPleat.Enabled = False
                chkSfBoxPleat.Enabled = False
                chkCfBoxPleat.Checked = False
                chkFKickPleat.Checked = False
                chkCbBoxPleat.Checked = False
                chkBKickPleat.Checked = False
                chkSfBoxPleat.Checked = False
                udtStyle.CFBoxPleat = False
                udtStyle.CbBoxPleat = False
                udtStyle.FKickPleat = False
                udtStyle.BKickPleat = False
                udtStyle.SsBoxPleat = False
            End If
            ' Only a STRAIGHT hem gets any pleat enabled; for other hem shapes the checkboxes stay
            ' as the reset above left them.
            If udtStyle.HemShape = Constants.STRAIGHT Then
                ' The closure value decides which pleats can be used. Values 1, WRAP_CLOSURE, 8
                ' and 14 enable chkCbBoxPleat. FRONT_ZIPPER, 9 and 10 add chkFKickPleat.
                ' BACK_ZIPPER uses chkCfBoxPleat and chkBKickPleat. NO_CLOSURE and SIDE_ZIPPER
                ' enable both box pleats. Any other closure value enables nothing.
                Select Case udtStyle.LClosure
                    Case 1, Constants.WRAP_CLOSURE, 8, 14
                        sClosure = udtStyleText.LStyle
                        Select Case sClosure
                            Case STR_CLASSIC, STR_GORED, STR_JEANS, STR_PULL_ON, STR_HIP_HUGGER
                                chkCbBoxPleat.Enabled = True
                                ' chkSfBoxPleat needs a STRAIGHT_LINE hemline sweep. It is offered
                                ' only for the classic-type styles and the qualifying yoked
                                ' styles.
                                If udtStyle.HemlineSweep = Constants.STRAIGHT_LINE Then
                                    chkSfBoxPleat.Enabled = True
                                End If
                            Case STR_YOKED
                                ' sClosure is reused to hold the yoke text. A yoked style
                                ' qualifies only with a STR_STRAIGHT or gs_GORED yoke; other yokes
                                ' enable nothing.
                                sClosure = udtStyleText.LYoke
                                Select Case sClosure
                                    Case STR_STRAIGHT, gs_GORED
                                        chkCbBoxPleat.Enabled = True
                                        If udtStyle.HemlineSweep = Constants.STRAIGHT_LINE Then
                                            chkSfBoxPleat.Enabled = True
                                        End If
                                End Select

                            ' Gathered, trouser-pleat and A-line styles get the box pleat but
                            ' never chkSfBoxPleat, whatever the sweep.
                            Case STR_GATHERED, STR_TROUSER_PLEATS, STR_A_LINE
                                chkCbBoxPleat.Enabled = True
                        End Select

                    Case Constants.FRONT_ZIPPER, 9, 10
                        sClosure = udtStyleText.LStyle
                        Select Case sClosure
                            Case STR_CLASSIC, STR_GORED, STR_JEANS, STR_PULL_ON, STR_HIP_HUGGER
                                chkCbBoxPleat.Enabled = True
                                chkFKickPleat.Enabled = True
                                If udtStyle.HemlineSweep = Constants.STRAIGHT_LINE Then
                                    chkSfBoxPleat.Enabled = True
                                End If
                            Case STR_YOKED
                                sClosure = udtStyleText.LYoke
                                Select Case sClosure
                                    Case STR_STRAIGHT, gs_GORED
                                        chkCbBoxPleat.Enabled = True
                                        chkFKickPleat.Enabled = True
                                        If udtStyle.HemlineSweep = Constants.STRAIGHT_LINE Then
                                            chkSfBoxPleat.Enabled = True
                                        End If
                                End Select
                            Case STR_GATHERED, STR_A_LINE, STR_TROUSER_PLEATS
                                chkCbBoxPleat.Enabled = True
                                chkFKickPleat.Enabled = True

                        End Select

                    Case Constants.BACK_ZIPPER
                        sClosure = udtStyleText.LStyle
                        Select Case sClosure
                            Case STR_YOKED
                                sClosure = udtStyleText.LYoke
                                Select Case sClosure
                                    Case STR_STRAIGHT, gs_GORED
                                        chkCfBoxPleat.Enabled = True
                                        chkBKickPleat.Enabled = True
                                        If udtStyle.HemlineSweep = Constants.STRAIGHT_LINE Then
                                            chkSfBoxPleat.Enabled = True
                                        End If
                                End Select

                            Case STR_CLASSIC, STR_GORED, STR_JEANS, STR_PULL_ON, STR_HIP_HUGGER
                                chkCfBoxPleat.Enabled = True
                                chkBKickPleat.Enabled = True
                                If udtStyle.HemlineSweep = Constants.STRAIGHT_LINE Then
                                    chkSfBoxPleat.Enabled = True
                                End If

                            Case STR_GATHERED, STR_A_LINE, STR_TROUSER_PLEATS
                                chkCfBoxPleat.Enabled = True
                                chkBKickPleat.Enabled = True
                            ' Under a back zipper, asymmetrical and inset-panel styles get only
                            ' the back kick pleat.
                            Case STR_ASYMMETRICAL, STR_INSET_PANEL
                                chkBKickPleat.Enabled = True
                        End Select
                    Case Constants.NO_CLOSURE, Constants.SIDE_ZIPPER
                        sClosure = udtStyleText.LStyle
                        Select Case sClosure
                            Case STR_CLASSIC, STR_GORED, STR_JEANS, STR_PULL_ON, STR_HIP_HUGGER
                                chkCfBoxPleat.Enabled = True
                                chkCbBoxPleat.Enabled = True
                                If udtStyle.HemlineSweep = Constants.STRAIGHT_LINE Then
                                    chkSfBoxPleat.Enabled = True
                                End If
                            Case STR_GATHERED, STR_A_LINE, STR_TROUSER_PLEATS
                                chkCfBoxPleat.Enabled = True
                                chkCbBoxPleat.Enabled = True
                        End Select
                End Select

                ' Runs after every closure case, so a gathered style never keeps chkBKickPleat.
                ' With BACK_ZIPPER and STR_GATHERED, the branch above enables chkCfBoxPleat and
                ' chkBKickPleat, and this step switches the kick pleat off again, leaving only
                ' chkCfBoxPleat.
                sClosure = udtStyleText.LStyle
                If sClosure = STR_GATHERED Then
                    chkBKickPleat.Enabled = False
                End If
            End If

        Catch ex As Exception
            ' Exceptions are reported with the method name through GeneralError. Enables already
            ' set before the failure stay as they are.
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod.Name
            GeneralError(sProcName, ex)
        Finally

        End Try
    End Sub

End Module
