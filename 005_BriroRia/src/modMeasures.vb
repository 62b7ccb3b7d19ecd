' Moves body measurements between the measurement form's controls and the shared udtMeas record,
' checks typed values against plausible ranges, derives bust values from chest size and cup
' letter, and turns stretch-type settings into reduction factors in udtSetting. Values are divided
' by udtGlobal.dUnits on the way into udtMeas and multiplied by it on the way back to the
' controls, so udtMeas keeps one unit base whatever units are displayed. OpenMeasurementChart
' resets controls and udtMeas, calls LoadMeasurementChart, then calls SetMeasures to fill the
' controls. GetMeasures and CheckForValidData work in the other direction when a chart is saved.
' The Calc flags decide whether CreateMeasurements computes each derived bust value or reads the
' one the user typed, and SetCalcCheckBoxes and SetMeasureControls keep the check boxes and box
' enabling in step with those flags.
Imports BriroRia.modStructures
Imports BriroRia.modGlobalControls
Imports BriroRia.modUtilties
Imports BriroRia.modLIBGlobals

Imports System.IO
Imports DevExpress.XtraBars

Module modMeasures
    'This module will hold all code related to frmMeasure

    'module level variables
    Dim sReportPath As String = ""
    Dim sImagePath As String = ""

    ''' <summary>
    ''' Each numeric box is converted to stored units by dividing by dUnits and then passed through
    ''' RoundNum, the inverse of the multiply in SetMeasures. A blank box is skipped, so that
    ''' udtMeas field keeps whatever value it held before, which after OpenMeasurementChart or
    ''' ClearChart is zero.
    ''' </summary>
    Friend Sub GetMeasures()
        'Purpose:       'used to populate udtmeas with values from user on the measurement chart

        'Notes:         'used during saving of chart

        Try

            ' The chart name is trimmed before storing; OpenMeasurementChart later builds the
            ' status bar caption from this same udtMeas.ChartName.
            udtMeas.ChartName = Trim(frmMeasure.txtChartName.Text)

            ' The empty-string test only guards against a blank box; text such as "12a" makes CDbl
            ' throw, and the Catch then ends the method, so this field and every field after it
            ' keep their old udtMeas values. Worked example: with dUnits 2, a typed "30" is stored
            ' as 15, and SetMeasures later shows 15 * 2 = 30 again.
            If txtMeasure(Globals.iCHEST_CIR).Text <> "" Then
                udtMeas.ChestCir = RoundNum(CDbl(txtMeasure(Globals.iCHEST_CIR).Text) / udtGlobal.dUnits)
            End If

            If txtMeasure(Globals.iCB).Text <> "" Then
                udtMeas.Cb = RoundNum(CDbl(txtMeasure(Globals.iCB).Text) / udtGlobal.dUnits)
            End If

            If txtMeasure(Globals.iBWIDTH).Text <> "" Then
                udtMeas.BWidth = RoundNum(CDbl(txtMeasure(Globals.iBWIDTH).Text) / udtGlobal.dUnits)
            End If

            If txtMeasure(Globals.iBSLOPE).Text <> "" Then
                udtMeas.BSlope = RoundNum(CDbl(txtMeasure(Globals.iBSLOPE).Text) / udtGlobal.dUnits)
            End If

            If txtMeasure(Globals.iNECK_CIR).Text <> "" Then
                udtMeas.NeckCir = RoundNum(CDbl(txtMeasure(Globals.iNECK_CIR).Text) / udtGlobal.dUnits)
            End If

            If txtMeasure(Globals.iWAIST_CIR).Text <> "" Then
                udtMeas.WaistCir = RoundNum(CDbl(txtMeasure(Globals.iWAIST_CIR).Text) / udtGlobal.dUnits)
            End If

            If txtMeasure(Globals.iHIP_CIR).Text <> "" Then
                udtMeas.HipCir = RoundNum(CDbl(txtMeasure(Globals.iHIP_CIR).Text) / udtGlobal.dUnits)
            End If

            If txtMeasure(Globals.iCROTCH_LENGTH).Text <> "" Then
                udtMeas.CrotchLength = RoundNum(CDbl(txtMeasure(Globals.iCROTCH_LENGTH).Text) / udtGlobal.dUnits)
            End If

            If txtMeasure(Globals.iSH_WRIST).Text <> "" Then
                udtMeas.ShWrist = RoundNum(CDbl(txtMeasure(Globals.iSH_WRIST).Text) / udtGlobal.dUnits)
            End If

            If txtMeasure(Globals.iBICEP).Text <> "" Then
                udtMeas.Bicep = RoundNum(CDbl(txtMeasure(Globals.iBICEP).Text) / udtGlobal.dUnits)
            End If

            If txtMeasure(Globals.iHEIGHT).Text <> "" Then
                udtMeas.Height = RoundNum(CDbl(txtMeasure(Globals.iHEIGHT).Text) / udtGlobal.dUnits)
            End If

            ' Bust and bra fields are read only for the FEMALE body type; for any other body type
            ' these udtMeas fields are left exactly as they were.
            If udtGlobal.BodyType = Globals.FEMALE Then
                If txtMeasure(Globals.iBUST_DEPTH).Text <> "" Then
                    udtMeas.BustDepth = RoundNum(CDbl(txtMeasure(Globals.iBUST_DEPTH).Text) / udtGlobal.dUnits)
                End If

                If txtMeasure(Globals.iBUST_POINT).Text <> "" Then
                    udtMeas.BustPoint = RoundNum(CDbl(txtMeasure(Globals.iBUST_POINT).Text) / udtGlobal.dUnits)
                End If

                ' The cup letter is stored with no blank test, so an empty combo stores an empty
                ' string, which GetUnderbustMeasurement sends to its Case Else branch (chest minus
                ' 4).
                udtMeas.BraCupSize = Trim(cmbBraSize.Text)

                If txtMeasure(Globals.iBRA_BUST_CIR).Text <> "" Then
                    udtMeas.BraBustCir = RoundNum(CDbl(txtMeasure(Globals.iBRA_BUST_CIR).Text) / udtGlobal.dUnits)
                End If

                If txtMeasure(Globals.iBRA_BUST_PT).Text <> "" Then
                    udtMeas.BraBustPt = RoundNum(CDbl(txtMeasure(Globals.iBRA_BUST_PT).Text) / udtGlobal.dUnits)
                End If

                If txtMeasure(Globals.iBUST_MOUND).Text <> "" Then
                    udtMeas.BustMound = RoundNum(CDbl(txtMeasure(Globals.iBUST_MOUND).Text) / udtGlobal.dUnits)
                End If

                If txtMeasure(Globals.iBUST_CURVE).Text <> "" Then
                    udtMeas.BustCurve = RoundNum(CDbl(txtMeasure(Globals.iBUST_CURVE).Text) / udtGlobal.dUnits)
                End If

                If txtMeasure(Globals.iBUST_RADIUS).Text <> "" Then
                    udtMeas.BustRadius = RoundNum(CDbl(txtMeasure(Globals.iBUST_RADIUS).Text) / udtGlobal.dUnits)
                End If
            End If 'bustDepth .. etc


            'GNV-222
            If udtGlobal.BodyType = Globals.CHILD Then

                ' The age text is stored as shown in the combo; when the chart is reopened,
                ' SetMeasures picks the infant, toddler or child flag by matching this exact
                ' string, so it must keep the spellings LoadAgeCombo offers.
                udtMeas.Age = Trim(cmbAge.Text)

            End If

            ' The date is copied as plain text without trimming; SetMeasures writes it back
            ' unchanged, or substitutes today's date when it is empty.
            udtMeas.DateEntered = frmMeasure.txtDate.Text

            udtMeas.Notes = Trim(frmMeasure.txtNotes.Text)

        Catch ex As Exception
            ' The current method's name is found by reflection and passed with the exception to
            ' GeneralError; any fields already copied before the failure stay in udtMeas.
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Unlike GetMeasures, every numeric box is written whether or not the stored value is zero, so
    ''' a freshly reset udtMeas shows RoundNum of zero rather than a blank box. Besides the numbers,
    ''' the method loads up to three photos, copies name, notes and date, and finally sets the three
    ''' chart-kind flags from the stored age.
    ''' </summary>
    Friend Sub SetMeasures()
        'Purpose:       'used to set txtMeasure with values from udtMeas when opening a chart
        Try

            ' Worked example: a stored ChestCir of 15 with dUnits 2 is shown as 30; saving through
            ' GetMeasures divides by 2 and stores 15 again, so a round trip changes the value only
            ' by RoundNum's rounding.
            txtMeasure(Globals.iCHEST_CIR).Text = RoundNum(udtMeas.ChestCir * udtGlobal.dUnits).ToString

            txtMeasure(Globals.iCB).Text = RoundNum(udtMeas.Cb * udtGlobal.dUnits).ToString

            txtMeasure(Globals.iBWIDTH).Text = RoundNum(udtMeas.BWidth * udtGlobal.dUnits).ToString

            txtMeasure(Globals.iBSLOPE).Text = RoundNum(udtMeas.BSlope * udtGlobal.dUnits).ToString

            txtMeasure(Globals.iNECK_CIR).Text = RoundNum(udtMeas.NeckCir * udtGlobal.dUnits).ToString

            txtMeasure(Globals.iWAIST_CIR).Text = RoundNum(udtMeas.WaistCir * udtGlobal.dUnits).ToString

            txtMeasure(Globals.iHIP_CIR).Text = RoundNum(udtMeas.HipCir * udtGlobal.dUnits).ToString

            txtMeasure(Globals.iCROTCH_LENGTH).Text = RoundNum(udtMeas.CrotchLength * udtGlobal.dUnits).ToString

            txtMeasure(Globals.iSH_WRIST).Text = RoundNum(udtMeas.ShWrist * udtGlobal.dUnits).ToString

            txtMeasure(Globals.iBICEP).Text = RoundNum(udtMeas.Bicep * udtGlobal.dUnits).ToString

            txtMeasure(Globals.iHEIGHT).Text = RoundNum(udtMeas.Height * udtGlobal.dUnits).ToString

            ' Bust boxes and the cup combo are filled only for FEMALE; for other body types they
            ' keep whatever OpenMeasurementChart or ClearChart last put in them.
            If udtGlobal.BodyType = Globals.FEMALE Then
                cmbBraSize.Text = udtMeas.BraCupSize

                txtMeasure(Globals.iBUST_DEPTH).Text = RoundNum(udtMeas.BustDepth * udtGlobal.dUnits).ToString

                txtMeasure(Globals.iBUST_POINT).Text = RoundNum(udtMeas.BustPoint * udtGlobal.dUnits).ToString

                txtMeasure(Globals.iBRA_BUST_CIR).Text = RoundNum(udtMeas.BraBustCir * udtGlobal.dUnits).ToString

                txtMeasure(Globals.iBRA_BUST_PT).Text = RoundNum(udtMeas.BraBustPt * udtGlobal.dUnits).ToString

                txtMeasure(Globals.iBUST_CURVE).Text = RoundNum(udtMeas.BustCurve * udtGlobal.dUnits).ToString

                txtMeasure(Globals.iBUST_MOUND).Text = RoundNum(udtMeas.BustMound * udtGlobal.dUnits).ToString

                txtMeasure(Globals.iBUST_RADIUS).Text = RoundNum(udtMeas.BustRadius * udtGlobal.dUnits).ToString
            End If 'bustDepth .. etc

            'GNV-222
            If udtGlobal.BodyType = Globals.CHILD Then
                ' Only a CHILD body type copies the age into the combo, but the flag selection at
                ' the end of this method runs for every body type.
                cmbAge.Text = udtMeas.Age
            End If

            ' After this call sImagePath is used as a prefix by plain string concatenation with no
            ' separator added, so it has to end with a path separator for the photo paths below to
            ' resolve.
            GetReportsFilePath("Chart", sReportPath, sImagePath)


            ' A photo loads only when its name is non-empty and the file exists; otherwise the
            ' picture box is left untouched, which is why OpenMeasurementChart clears all three
            ' images first. A file that exists but cannot be read as an image makes Load throw,
            ' and the Catch then skips the name, notes, date and age-flag steps that follow.
            If udtMeas.Photo1 <> "" Then
                If File.Exists(sImagePath & udtMeas.Photo1) Then
                    picMeasPhoto(Globals.iPHOTO_1).Load(sImagePath & udtMeas.Photo1)
                    ' Zoom scales the image to fit the box while keeping its aspect ratio.
                    picMeasPhoto(Globals.iPHOTO_1).SizeMode = PictureBoxSizeMode.Zoom
                End If
            End If

            If udtMeas.Photo2 <> "" Then
                If File.Exists(sImagePath & udtMeas.Photo2) Then
                    picMeasPhoto(Globals.iPHOTO_2).Load(sImagePath & udtMeas.Photo2)
                    picMeasPhoto(Globals.iPHOTO_2).SizeMode = PictureBoxSizeMode.Zoom
                End If
            End If

            If udtMeas.Photo3 <> "" Then
                If File.Exists(sImagePath & udtMeas.Photo3) Then
                    picMeasPhoto(Globals.iPHOTO_3).Load(sImagePath & udtMeas.Photo3)
                    picMeasPhoto(Globals.iPHOTO_3).SizeMode = PictureBoxSizeMode.Zoom
                End If
            End If

            ' Name and notes are copied back as stored, without the trimming GetMeasures applied
            ' when saving.
            frmMeasure.txtChartName.Text = udtMeas.ChartName
            frmMeasure.txtNotes.Text = udtMeas.Notes

            ' In Visual Basic a string that is Nothing compares equal to "", so an unset
            ' DateEntered also falls to the Else branch and receives today's date in the local
            ' format; GetMeasures will then save that text as the entered date. When the outer
            ' test passes, the inner IsNot Nothing test is therefore always true.
            If udtMeas.DateEntered <> "" Then
                If udtMeas.DateEntered IsNot Nothing Then
                    frmMeasure.txtDate.Text = udtMeas.DateEntered
                End If
            Else
                frmMeasure.txtDate.Text = Today.ToString
            End If


            ' Exactly one of the three flags ends up True. Both "2T" and "2 T" spellings are
            ' accepted for toddlers, matching the spaced form LoadAgeCombo adds. Every other
            ' value, including "5" through "16", "6X" and an empty age on an adult chart, reaches
            ' Case Else and sets gbChildChart.
            Select Case udtMeas.Age
                Case "0 mo", "3 mo", "6 mo", "9 mo", "12 mo", "18 mo"
                    gbInfantChart = True 'true for under 2 - need photos
                    gbToddlerChart = False
                    gbChildChart = False
                Case "2T", "3T", "4T", "2 T", "3 T", "4 T"
                    gbInfantChart = False 'true for under 5 - don't need photos
                    gbToddlerChart = True
                    gbChildChart = False
                Case Else 'children 5 and up - use regular chart
                    gbChildChart = True
                    gbToddlerChart = False
                    gbInfantChart = False
            End Select

        Catch ex As Exception
            ' Failures here go to GeneralErrorNoDialog rather than the GeneralError used by
            ' GetMeasures.
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralErrorNoDialog(sProcName, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Only the box selected by giMeasIndex is checked, against adult bounds given in stored units
    ''' and scaled by dUnits. A value outside the bounds shows a CustomBox warning but is neither
    ''' changed nor rejected. An index not listed below does nothing, and an empty or non-numeric
    ''' box makes CDbl throw, so the Catch logs it and no warning appears.
    ''' </summary>
    Friend Sub CheckMeasurementInput()
        'Purpose:       ' check all values entered to ensure reasonable size of value 
        'UPDATE 7/14/2015:  changed the text in all ranges as well as the values ...
        '   made it more consistent ..
        Try

            ' One message serves every field, so the warning does not say which measurement was
            ' out of range.
            Dim sMessage As String = "The measurement entered is likely incorrect.  Please check and re-enter."

            Select Case giMeasIndex
                Case Globals.iCHEST_CIR 'Chest Circumference
                    ' Both limits are inclusive: with dUnits 1 a chest of 28 or 80 passes and 27.5
                    ' warns. CInt rounds the scaled bound to the nearest whole number, halves
                    ' going to the even neighbour, before the comparison. Or evaluates both CDbl
                    ' calls even when the first comparison is already true.
                    If CDbl(txtMeasure(Globals.iCHEST_CIR).Text) < CInt(28 * udtGlobal.dUnits) Or
                    CDbl(txtMeasure(Globals.iCHEST_CIR).Text) > CInt(80 * udtGlobal.dUnits) Then
                        CustomBox(sMessage, 1)
                    End If
                Case Globals.iCB '"CB"
                    If CDbl(txtMeasure(Globals.iCB).Text) < CInt(10 * udtGlobal.dUnits) Or
                        CDbl(txtMeasure(Globals.iCB).Text) > CInt(20 * udtGlobal.dUnits) Then
                        CustomBox(sMessage, 1)
                    End If
                Case Globals.iBWIDTH '"BWidth"
                    If CDbl(txtMeasure(Globals.iBWIDTH).Text) < CInt(10 * udtGlobal.dUnits) Or
                        CDbl(txtMeasure(Globals.iBWIDTH).Text) > CInt(20 * udtGlobal.dUnits) Then
                        CustomBox(sMessage, 1)
                    End If
                Case Globals.iBSLOPE '"B Slope"
                    If CDbl(txtMeasure(Globals.iBSLOPE).Text) < CInt(15 * udtGlobal.dUnits) Or
                        CDbl(txtMeasure(Globals.iBSLOPE).Text) > CInt(22 * udtGlobal.dUnits) Then
                        CustomBox(sMessage, 1)
                    End If
                Case Globals.iNECK_CIR '"Neck Circumference"
                    If CDbl(txtMeasure(Globals.iNECK_CIR).Text) < CInt(10 * udtGlobal.dUnits) Or
                        CDbl(txtMeasure(Globals.iNECK_CIR).Text) > CInt(20 * udtGlobal.dUnits) Then
                        CustomBox(sMessage, 1)
                    End If
                Case Globals.iWAIST_CIR '"Waist Circumference"
                    If CDbl(txtMeasure(Globals.iWAIST_CIR).Text) < CInt(20 * udtGlobal.dUnits) Or
                        CDbl(txtMeasure(Globals.iWAIST_CIR).Text) > CInt(80 * udtGlobal.dUnits) Then
                        CustomBox(sMessage, 1)
                    End If
                Case Globals.iHIP_CIR '"Hip Circumference"
                    If CDbl(txtMeasure(Globals.iHIP_CIR).Text) < CInt(28 * udtGlobal.dUnits) Or
                        CDbl(txtMeasure(Globals.iHIP_CIR).Text) > CInt(80 * udtGlobal.dUnits) Then
                        CustomBox(sMessage, 1)
                    End If
                Case Globals.iCROTCH_LENGTH '"Crotch Length"
                    If CDbl(txtMeasure(Globals.iCROTCH_LENGTH).Text) < CInt(15 * udtGlobal.dUnits) Or
                        CDbl(txtMeasure(Globals.iCROTCH_LENGTH).Text) > CInt(35 * udtGlobal.dUnits) Then
                        CustomBox(sMessage, 1)
                    End If
                Case Globals.iSH_WRIST '"Shoulder to wrist"
                    If CDbl(txtMeasure(Globals.iSH_WRIST).Text) < CInt(6 * udtGlobal.dUnits) Or
                        CDbl(txtMeasure(Globals.iSH_WRIST).Text) > CInt(30 * udtGlobal.dUnits) Then
                        CustomBox(sMessage, 1)
                    End If
                Case Globals.iBICEP '"Bicep"
                    If CDbl(txtMeasure(Globals.iBICEP).Text) < CInt(8 * udtGlobal.dUnits) Or
                        CDbl(txtMeasure(Globals.iBICEP).Text) > CInt(25 * udtGlobal.dUnits) Then
                        CustomBox(sMessage, 1)
                    End If
                Case Globals.iHEIGHT '"Height"
                    If CDbl(txtMeasure(Globals.iHEIGHT).Text) < CInt(30 * udtGlobal.dUnits) Or
                        CDbl(txtMeasure(Globals.iHEIGHT).Text) > CInt(75 * udtGlobal.dUnits) Then
                        CustomBox(sMessage, 1)
                    End If
                Case Globals.iBUST_DEPTH '"Bust Depth"
                    If CDbl(txtMeasure(Globals.iBUST_DEPTH).Text) < CInt(7 * udtGlobal.dUnits) Or
                        CDbl(txtMeasure(Globals.iBUST_DEPTH).Text) > CInt(15 * udtGlobal.dUnits) Then
                        CustomBox(sMessage, 1)
                    End If
                Case Globals.iBUST_POINT '"Bust Point"
                    If CDbl(txtMeasure(Globals.iBUST_POINT).Text) < CInt(4 * udtGlobal.dUnits) Or
                        CDbl(txtMeasure(Globals.iBUST_POINT).Text) > CInt(14 * udtGlobal.dUnits) Then
                        CustomBox(sMessage, 1)
                    End If
                Case Globals.iBRA_BUST_CIR '"Bra Bust Cir"
                    ' With dUnits 1 the accepted bra bust circumference runs from 30 to 85, which
                    ' is wider than the 28 to 80 accepted for chest circumference above.
                    If CDbl(txtMeasure(Globals.iBRA_BUST_CIR).Text) < CInt(30 * udtGlobal.dUnits) Or
                        CDbl(txtMeasure(Globals.iBRA_BUST_CIR).Text) > CInt(85 * udtGlobal.dUnits) Then
                        CustomBox(sMessage, 1)
                    End If
                Case Globals.iBUST_RADIUS '"Bust Radius"
                    ' Worked example of the CInt rounding: with dUnits 2.5 the lower bound is 3 *
                    ' 2.5 = 7.5, which CInt rounds to 8, so a typed 7.75 triggers the warning even
                    ' though it equals 3.1 in stored units.
                    If CDbl(txtMeasure(Globals.iBUST_RADIUS).Text) < CInt(3 * udtGlobal.dUnits) Or
                        CDbl(txtMeasure(Globals.iBUST_RADIUS).Text) > CInt(10 * udtGlobal.dUnits) Then
                        CustomBox(sMessage, 1)
                    End If
                Case Globals.iBUST_MOUND '"Bust Mound"
                    If CDbl(txtMeasure(Globals.iBUST_MOUND).Text) < CInt(9 * udtGlobal.dUnits) Or
                        CDbl(txtMeasure(Globals.iBUST_MOUND).Text) > CInt(18 * udtGlobal.dUnits) Then
                        CustomBox(sMessage, 1)
                    End If
                Case Globals.iBRA_BUST_PT '"Bra Bust Pt"
                    If CDbl(txtMeasure(Globals.iBRA_BUST_PT).Text) < CInt(3 * udtGlobal.dUnits) Or
                        CDbl(txtMeasure(Globals.iBRA_BUST_PT).Text) > CInt(10 * udtGlobal.dUnits) Then
                        CustomBox(sMessage, 1)
                    End If
                Case Globals.iBUST_CURVE '"Bust Curve"
                    If CDbl(txtMeasure(Globals.iBUST_CURVE).Text) < CInt(9 * udtGlobal.dUnits) Or
                       CDbl(txtMeasure(Globals.iBUST_CURVE).Text) > CInt(25 * udtGlobal.dUnits) Then
                        CustomBox(sMessage, 1)
                    End If

            End Select

        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralErrorNoDialog(sProcName, ex)
        End Try
    End Sub


    ''' <summary>
    ''' Same shape as CheckMeasurementInput but with lower bounds suited to children, and with fewer
    ''' fields: there is no check for BSLOPE or any bust field, so those indices fall through with
    ''' no message. Warnings do not change the value, and an empty or non-numeric box is logged by
    ''' the Catch instead of warned about.
    ''' </summary>
    Friend Sub CheckChildMeasurementInput()
        'Purpose:       ' check all values entered to ensure reasonable size of value 
        'UPDATE 7/14/2015:  changed the text in all ranges as well as the values ...
        '   made it more consistent ..
        Try

            Dim sMessage As String = "The measurement entered is likely incorrect.  Please check and re-enter."

            Select Case giMeasIndex
                Case Globals.iCHEST_CIR 'Chest Circumference
                    ' Worked example with dUnits 1: a child chest of 12 is below 15 and warns,
                    ' while 40 is still accepted because the upper test is strictly greater than.
                    If CDbl(txtMeasure(Globals.iCHEST_CIR).Text) < CInt(15 * udtGlobal.dUnits) Or
                    CDbl(txtMeasure(Globals.iCHEST_CIR).Text) > CInt(40 * udtGlobal.dUnits) Then
                        CustomBox(sMessage, 1)
                    End If
                Case Globals.iBWIDTH '"BWidth"
                    If CDbl(txtMeasure(Globals.iBWIDTH).Text) < CInt(6 * udtGlobal.dUnits) Or
                        CDbl(txtMeasure(Globals.iBWIDTH).Text) > CInt(20 * udtGlobal.dUnits) Then
                        CustomBox(sMessage, 1)
                    End If
                Case Globals.iNECK_CIR '"Neck Circumference"
                    If CDbl(txtMeasure(Globals.iNECK_CIR).Text) < CInt(7 * udtGlobal.dUnits) Or
                        CDbl(txtMeasure(Globals.iNECK_CIR).Text) > CInt(20 * udtGlobal.dUnits) Then
                        CustomBox(sMessage, 1)
                    End If
                Case Globals.iWAIST_CIR '"Waist Circumference"
                    If CDbl(txtMeasure(Globals.iWAIST_CIR).Text) < CInt(15 * udtGlobal.dUnits) Or
                        CDbl(txtMeasure(Globals.iWAIST_CIR).Text) > CInt(80 * udtGlobal.dUnits) Then
                        CustomBox(sMessage, 1)
                    End If
                Case Globals.iHIP_CIR '"Hip Circumference"
                    If CDbl(txtMeasure(Globals.iHIP_CIR).Text) < CInt(15 * udtGlobal.dUnits) Or
                        CDbl(txtMeasure(Globals.iHIP_CIR).Text) > CInt(80 * udtGlobal.dUnits) Then
                        CustomBox(sMessage, 1)
                    End If
                Case Globals.iCROTCH_LENGTH '"Crotch Length"
                    If CDbl(txtMeasure(Globals.iCROTCH_LENGTH).Text) < CInt(10 * udtGlobal.dUnits) Or
                        CDbl(txtMeasure(Globals.iCROTCH_LENGTH).Text) > CInt(35 * udtGlobal.dUnits) Then
                        CustomBox(sMessage, 1)
                    End If
                Case Globals.iHEIGHT '"Height"
                    If CDbl(txtMeasure(Globals.iHEIGHT).Text) < CInt(18 * udtGlobal.dUnits) Or
                        CDbl(txtMeasure(Globals.iHEIGHT).Text) > CInt(70 * udtGlobal.dUnits) Then
                        CustomBox(sMessage, 1)
                    End If

                'GNV-10 thigh
                Case Globals.iCB '"Thigh Cir"
                    ' The CB index is range-checked here as a thigh measurement, from 5 to 20
                    ' times dUnits, while the adult check for the same index starts at 10.
                    If CDbl(txtMeasure(Globals.iCB).Text) < CInt(5 * udtGlobal.dUnits) Or
                        CDbl(txtMeasure(Globals.iCB).Text) > CInt(20 * udtGlobal.dUnits) Then
                        CustomBox(sMessage, 1)
                    End If

                Case Globals.iBICEP '"Upper Arm Cir"
                    If CDbl(txtMeasure(Globals.iBICEP).Text) < CInt(3 * udtGlobal.dUnits) Or
                        CDbl(txtMeasure(Globals.iBICEP).Text) > CInt(25 * udtGlobal.dUnits) Then
                        CustomBox(sMessage, 1)
                    End If
                Case Globals.iSH_WRIST '"Shoulder to wrist"
                    If CDbl(txtMeasure(Globals.iSH_WRIST).Text) < CInt(6 * udtGlobal.dUnits) Or
                        CDbl(txtMeasure(Globals.iSH_WRIST).Text) > CInt(30 * udtGlobal.dUnits) Then
                        CustomBox(sMessage, 1)
                    End If

            End Select

        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralErrorNoDialog(sProcName, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Copies five Calc flags onto their check boxes and enables each text box and label only when
    ''' its flag is True, which is also the case in which CreateMeasurements reads the typed value
    ''' instead of computing it. The BustDepth and BustPoint flags are not mirrored here.
    ''' </summary>
    Friend Sub SetCalcCheckBoxes()
        Dim bState As Boolean


        ' The flag is cleared before any check box is touched; CreateMeasurements clears the same
        ' flag after it finishes computing.
        gbCalcMeasures = False

        ' bState is reused for all five groups; each block assigns it in both branches, so no
        ' group inherits the previous group's state.
        If Calc.BustRadius = True Then
            frmMeasure.chkBustRadius.Checked = True
            bState = True
        Else
            frmMeasure.chkBustRadius.Checked = False
            bState = False
        End If
        txtMeasure(Globals.iBUST_RADIUS).Enabled = bState
        frmMeasure.lblBustRadius.Enabled = bState

        If Calc.BustMound = True Then
            frmMeasure.chkBustMound.Checked = True
            bState = True
        Else
            frmMeasure.chkBustMound.Checked = False
            bState = False
        End If
        txtMeasure(Globals.iBUST_MOUND).Enabled = bState
        frmMeasure.lblBustMound.Enabled = bState

        If Calc.BustCurve = True Then
            frmMeasure.chkBustCurve.Checked = True
            bState = True
        Else
            frmMeasure.chkBustCurve.Checked = False
            bState = False
        End If
        txtMeasure(Globals.iBUST_CURVE).Enabled = bState
        frmMeasure.lblBustCurve.Enabled = bState

        If Calc.BraBustCir = True Then
            frmMeasure.chkBraBustCir.Checked = True
            bState = True
        Else
            frmMeasure.chkBraBustCir.Checked = False
            bState = False
        End If
        txtMeasure(Globals.iBRA_BUST_CIR).Enabled = bState
        frmMeasure.lblBraBustCir.Enabled = bState

        If Calc.BraBustPt = True Then
            frmMeasure.chkBraBustPt.Checked = True
            bState = True
        Else
            frmMeasure.chkBraBustPt.Checked = False
            bState = False
        End If
        txtMeasure(Globals.iBRA_BUST_PT).Enabled = bState
        frmMeasure.lblBraBustPt.Enabled = bState
    End Sub

    ''' <summary>
    ''' Only the box at giMeasIndex is synced, and only when it is one of the five derived bust
    ''' fields; any other index changes no control, yet UpdateSettings still runs.
    ''' </summary>
    Friend Sub SetMeasureControls()
        'Purpose:       'used to enable/disable check boxes in frmMeasure based on if the value has been calculated. 

        'Notes:         'called when leaving txtMeasure textchangedvalue

        Select Case giMeasIndex
            Case Globals.iBRA_BUST_CIR
                txtMeasure(Globals.iBRA_BUST_CIR).Enabled = Calc.BraBustCir
                frmMeasure.lblBraBustCir.Enabled = Calc.BraBustCir
            Case Globals.iBRA_BUST_PT
                txtMeasure(Globals.iBRA_BUST_PT).Enabled = Calc.BraBustPt
                frmMeasure.lblBraBustPt.Enabled = Calc.BraBustPt
            Case Globals.iBUST_CURVE
                txtMeasure(Globals.iBUST_CURVE).Enabled = Calc.BustCurve
                frmMeasure.lblBustCurve.Enabled = Calc.BustCurve
            Case Globals.iBUST_MOUND
                txtMeasure(Globals.iBUST_MOUND).Enabled = Calc.BustMound
                frmMeasure.lblBustMound.Enabled = Calc.BustMound
            Case Globals.iBUST_RADIUS
                txtMeasure(Globals.iBUST_RADIUS).Enabled = Calc.BustRadius
                frmMeasure.lblBustRadius.Enabled = Calc.BustRadius
        End Select
        ' Called on every path through the method, regardless of which case matched.
        UpdateSettings()
    End Sub


    ''' <summary>
    ''' Checks run in a fixed order and stop at the first missing value. A box counts as missing
    ''' only when its text is exactly "" or "0", so "0.0" or a lone space passes. Each Exit Function
    ''' returns the function's default value, False, because the function's own return value is
    ''' never assigned; the final Return is reached only when every check passes and then gives
    ''' True.
    ''' </summary>
    Friend Function CheckForValidData() As Boolean
        'Purpose:       'used to ensure user complete all relevent measurements for selected garment.  It also checks their selected bra size and age when necessary.
        '               'return true if the measurement has been entered 
        '               'return false if the measurement has not been entered

        'Notes:         'called when saving a chart
        Dim bDataExists As Boolean = True

        ' String comparison, not numeric: "0" fails the check while "00" and "0.0" pass.
        If txtMeasure(Globals.iCHEST_CIR).Text = "" Or txtMeasure(Globals.iCHEST_CIR).Text = "0" Then
            bDataExists = False
            Exit Function
        End If

        If txtMeasure(Globals.iCB).Text = "" Or txtMeasure(Globals.iCB).Text = "0" Then
            bDataExists = False
            Exit Function
        End If

        If txtMeasure(Globals.iBWIDTH).Text = "" Or txtMeasure(Globals.iBWIDTH).Text = "0" Then
            bDataExists = False
            Exit Function
        End If

        If txtMeasure(Globals.iBSLOPE).Text = "" Or txtMeasure(Globals.iBSLOPE).Text = "0" Then
            bDataExists = False
            Exit Function
        End If

        If txtMeasure(Globals.iNECK_CIR).Text = "" Or txtMeasure(Globals.iNECK_CIR).Text = "0" Then
            bDataExists = False
            Exit Function
        End If

        If txtMeasure(Globals.iWAIST_CIR).Text = "" Or txtMeasure(Globals.iWAIST_CIR).Text = "0" Then
            bDataExists = False
            Exit Function
        End If

        If txtMeasure(Globals.iHIP_CIR).Text = "" Or txtMeasure(Globals.iHIP_CIR).Text = "0" Then
            bDataExists = False
            Exit Function
        End If

        If txtMeasure(Globals.iCROTCH_LENGTH).Text = "" Or txtMeasure(Globals.iCROTCH_LENGTH).Text = "0" Then
            bDataExists = False
            Exit Function
        End If

        If txtMeasure(Globals.iBICEP).Text = "" Or txtMeasure(Globals.iBICEP).Text = "0" Then
            bDataExists = False
            Exit Function
        End If

        If txtMeasure(Globals.iSH_WRIST).Text = "" Or txtMeasure(Globals.iSH_WRIST).Text = "0" Then
            bDataExists = False
            Exit Function
        End If

        If txtMeasure(Globals.iHEIGHT).Text = "" Or txtMeasure(Globals.iHEIGHT).Text = "0" Then
            bDataExists = False
            Exit Function
        End If

        ' Age is required only for the CHILD body type, and a cup letter plus bust depth and point
        ' only for FEMALE.
        If udtGlobal.BodyType = Globals.CHILD Then
            If cmbAge.Text = "" Or cmbAge.Text = "0" Then
                bDataExists = False
                Exit Function
            End If
        End If

        If udtGlobal.BodyType = Globals.FEMALE Then

            If cmbBraSize.Text = "" Or cmbBraSize.Text = "0" Then
                bDataExists = False
                Exit Function
            End If

            If txtMeasure(Globals.iBUST_DEPTH).Text = "" Or txtMeasure(Globals.iBUST_DEPTH).Text = "0" Then
                bDataExists = False
                Exit Function
            End If

            If txtMeasure(Globals.iBUST_POINT).Text = "" Or txtMeasure(Globals.iBUST_POINT).Text = "0" Then
                bDataExists = False
                Exit Function
            End If

            ' The five derived bust boxes are required only for these four CameoModule values; for
            ' any other module a female chart passes without them.
            If udtGlobal.CameoModule = Globals.VELSANIA Or udtGlobal.CameoModule = Globals.rVELSANIA Or udtGlobal.CameoModule = Globals.IHP Or udtGlobal.CameoModule = Globals.ICO Then

                If txtMeasure(Globals.iBUST_RADIUS).Text = "" Or txtMeasure(Globals.iBUST_RADIUS).Text = "0" Then
                    bDataExists = False
                    Exit Function
                End If
                If txtMeasure(Globals.iBRA_BUST_CIR).Text = "" Or txtMeasure(Globals.iBRA_BUST_CIR).Text = "0" Then
                    bDataExists = False
                    Exit Function
                End If

                If txtMeasure(Globals.iBUST_MOUND).Text = "" Or txtMeasure(Globals.iBUST_MOUND).Text = "0" Then
                    bDataExists = False
                    Exit Function
                End If

                If txtMeasure(Globals.iBUST_CURVE).Text = "" Or txtMeasure(Globals.iBUST_CURVE).Text = "0" Then
                    bDataExists = False
                    Exit Function
                End If

                If txtMeasure(Globals.iBRA_BUST_PT).Text = "" Or txtMeasure(Globals.iBRA_BUST_PT).Text = "0" Then
                    bDataExists = False
                    Exit Function
                End If

            End If
        End If

        Return bDataExists
    End Function


    ''' <summary>
    ''' Returns True only when all seven Calc flags are True. The ElseIf chain stops at the first
    ''' False flag, so the order of tests does not affect the result. BustDepth and BustPoint are
    ''' included here although SetCalcCheckBoxes and CreateMeasurements do not use those two flags.
    ''' </summary>
    Friend Function CheckForCalcMeasures() As Boolean
        'Purpose:       'check if the calced flag for each calc measure is true or false.  If false alert the user that this still needs to be calculated
        'Notes:         'called when loading charts or closing the program (also if the user tries to print a Pattern)
        Dim bCalced As Boolean
        bCalced = True

        If Calc.BraBustCir = False Then
            bCalced = False
        ElseIf Calc.BraBustPt = False Then
            bCalced = False
        ElseIf Calc.BustMound = False Then
            bCalced = False
        ElseIf Calc.BustCurve = False Then
            bCalced = False
        ElseIf Calc.BustDepth = False Then
            bCalced = False
        ElseIf Calc.BustPoint = False Then
            bCalced = False
        ElseIf Calc.BustRadius = False Then
            bCalced = False
        End If

        Return bCalced
    End Function


    ''' <summary>
    ''' Resets every box, combo, photo and udtMeas field, calls LoadMeasurementChart, pushes udtMeas
    ''' back into the controls with SetMeasures, points the range checks at chest, rebuilds the help
    ''' page and marks a chart as loaded. An exception at any step skips the remaining steps,
    ''' including setting gbChartLoadedFlag.
    ''' </summary>
    Friend Sub OpenMeasurementChart()
        'purpose clear frmMeasure and open correct chart


        Try
            ' Controls and udtMeas are reset before loading so that any field the load does not
            ' assign shows the reset value instead of the previous chart's.
            frmMeasure.txtChartName.Text = ""

            txtMeasure(Globals.iCHEST_CIR).Text = ""
            txtMeasure(Globals.iCB).Text = ""
            txtMeasure(Globals.iBWIDTH).Text = ""
            txtMeasure(Globals.iBSLOPE).Text = ""
            txtMeasure(Globals.iNECK_CIR).Text = ""
            txtMeasure(Globals.iWAIST_CIR).Text = ""
            txtMeasure(Globals.iHIP_CIR).Text = ""
            txtMeasure(Globals.iCROTCH_LENGTH).Text = ""
            txtMeasure(Globals.iSH_WRIST).Text = ""
            txtMeasure(Globals.iBICEP).Text = ""
            txtMeasure(Globals.iHEIGHT).Text = ""

            txtMeasure(Globals.iBUST_DEPTH).Text = ""
            txtMeasure(Globals.iBUST_POINT).Text = ""
            cmbBraSize.Text = ""

            cmbAge.Text = ""

            txtMeasure(Globals.iBRA_BUST_CIR).Text = ""
            txtMeasure(Globals.iBRA_BUST_PT).Text = ""

            txtMeasure(Globals.iBUST_CURVE).Text = ""
            txtMeasure(Globals.iBUST_MOUND).Text = ""
            txtMeasure(Globals.iBUST_RADIUS).Text = ""

            ' SetMeasures only loads photos whose files exist, so without clearing here a missing
            ' photo would leave the previous chart's picture on screen.
            picMeasPhoto(Globals.iPHOTO_1).Image = Nothing
            picMeasPhoto(Globals.iPHOTO_2).Image = Nothing
            picMeasPhoto(Globals.iPHOTO_3).Image = Nothing

            frmMeasure.txtNotes.Text = ""

            udtMeas.ChestCir = 0
            udtMeas.Cb = 0
            udtMeas.BWidth = 0
            udtMeas.BSlope = 0
            udtMeas.NeckCir = 0
            udtMeas.WaistCir = 0
            udtMeas.HipCir = 0
            udtMeas.CrotchLength = 0
            udtMeas.ShWrist = 0
            udtMeas.Bicep = 0
            udtMeas.Height = 0
            udtMeas.Age = ""

            udtMeas.BraCupSize = ""
            udtMeas.BustDepth = 0
            udtMeas.BustPoint = 0
            udtMeas.BustRadius = 0
            udtMeas.BraBustCir = 0
            udtMeas.BustMound = 0
            udtMeas.BustCurve = 0
            udtMeas.BraBustPt = 0

            udtMeas.Photo1 = ""
            udtMeas.Photo2 = ""
            udtMeas.Photo3 = ""
            udtMeas.DateEntered = ""
            udtMeas.Notes = ""
            udtMeas.Units = 0

            ' LoadMeasurementChart must run before SetMeasures, because SetMeasures reads udtMeas
            ' and writes it into the controls.
            LoadMeasurementChart()

            SetMeasures()

            ' Points the per-field checks and SetMeasureControls at the chest box as the starting
            ' field.
            giMeasIndex = Globals.iCHEST_CIR

            ' The help page is generated, then shown only if the file at gsMeasHelpHTML exists;
            ' otherwise the browser is sent to about:blank so it does not keep an earlier page.
            GenerateMeasuresHelpHTML()
            If File.Exists(gsMeasHelpHTML) Then
                frmMeasure.webMeasuresHelp.Navigate(gsMeasHelpHTML)
            Else
                frmMeasure.webMeasuresHelp.Navigate("about:blank")
            End If

            ' The caption is built after the load, so it shows the loaded chart's name from
            ' udtMeas.
            frmMain.sbChartName.Caption = "Chart: " & udtMeas.ChartName
            gbChartLoadedFlag = True

        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, ex)
        End Try


    End Sub

    ''' <summary>
    ''' Performs the same reset as OpenMeasurementChart but loads nothing, also empties
    ''' udtMeas.ChartName and the status bar caption, blanks the help page and marks no chart as
    ''' loaded. Here the first four measure boxes and the three photos are addressed by literal
    ''' indices rather than Globals constants.
    ''' </summary>
    Friend Sub ClearChart()

        'purpose:       'used to clear the chart when the form loads


        Try

            frmMeasure.txtChartName.Text = ""

            txtMeasure(1).Text = ""
            txtMeasure(2).Text = ""
            txtMeasure(3).Text = ""
            txtMeasure(4).Text = ""
            txtMeasure(Globals.iNECK_CIR).Text = ""
            txtMeasure(Globals.iWAIST_CIR).Text = ""
            txtMeasure(Globals.iHIP_CIR).Text = ""
            txtMeasure(Globals.iCROTCH_LENGTH).Text = ""
            txtMeasure(Globals.iSH_WRIST).Text = ""
            txtMeasure(Globals.iBICEP).Text = ""

            txtMeasure(Globals.iHEIGHT).Text = ""

            txtMeasure(Globals.iBUST_DEPTH).Text = ""
            txtMeasure(Globals.iBUST_POINT).Text = ""

            cmbBraSize.Text = ""

            cmbAge.Text = ""

            txtMeasure(Globals.iBRA_BUST_CIR).Text = ""
            txtMeasure(Globals.iBRA_BUST_PT).Text = ""

            txtMeasure(Globals.iBUST_CURVE).Text = ""
            txtMeasure(Globals.iBUST_MOUND).Text = ""
            txtMeasure(Globals.iBUST_RADIUS).Text = ""

            frmMeasure.txtNotes.Text = ""

            picMeasPhoto(1).Image = Nothing
            picMeasPhoto(2).Image = Nothing
            picMeasPhoto(3).Image = Nothing

            ' No help page is generated here; the browser simply shows an empty page.
            frmMeasure.webMeasuresHelp.Navigate("about:blank")

            udtMeas.ChartName = ""
            udtMeas.ChestCir = 0
            udtMeas.Cb = 0
            udtMeas.BWidth = 0
            udtMeas.BSlope = 0
            udtMeas.NeckCir = 0
            udtMeas.WaistCir = 0
            udtMeas.HipCir = 0
            udtMeas.CrotchLength = 0
            udtMeas.ShWrist = 0
            udtMeas.Bicep = 0
            udtMeas.Height = 0
            udtMeas.Age = ""

            udtMeas.BraCupSize = ""
            udtMeas.BustDepth = 0
            udtMeas.BustPoint = 0
            udtMeas.BustRadius = 0
            udtMeas.BraBustCir = 0
            udtMeas.BustMound = 0
            udtMeas.BustCurve = 0
            udtMeas.BraBustPt = 0

            udtMeas.Photo1 = ""
            udtMeas.Photo2 = ""
            udtMeas.Photo3 = ""
            udtMeas.DateEntered = ""
            udtMeas.Notes = ""
            udtMeas.Units = 0

            frmMain.sbChartName.Caption = ""

            ' Cleared last, so an exception on an earlier line leaves the loaded flag at its
            ' previous value.
            gbChartLoadedFlag = False
        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralErrorNoDialog(sProcName, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Reads the typed values into udtMeas without RoundNum and without blank tests, so any empty
    ''' box makes CDbl throw and stops the method. It then derives the underbust, and for each
    ''' derived bust value whose Calc flag is False it computes the value and writes it back into
    ''' its box; for a flag that is True it reads the typed value instead.
    ''' </summary>
    Friend Sub CreateMeasurements()
        'purpose:       'used to populate udtMeas with the measurement values entered by the user


        Try

            'update values in globals
            udtMeas.ChestCir = CDbl(txtMeasure(Globals.iCHEST_CIR).Text) / udtGlobal.dUnits
            ' ChestCir, assigned just above, must be set before GetUnderbustMeasurement runs,
            ' since the underbust and every bust formula below start from it.
            udtMeas.Cb = CDbl(txtMeasure(Globals.iCB).Text) / udtGlobal.dUnits
            udtMeas.BWidth = CDbl(txtMeasure(Globals.iBWIDTH).Text) / udtGlobal.dUnits
            udtMeas.BSlope = CDbl(txtMeasure(Globals.iBSLOPE).Text) / udtGlobal.dUnits
            udtMeas.NeckCir = CDbl(txtMeasure(Globals.iNECK_CIR).Text) / udtGlobal.dUnits
            udtMeas.WaistCir = CDbl(txtMeasure(Globals.iWAIST_CIR).Text) / udtGlobal.dUnits
            udtMeas.HipCir = CDbl(txtMeasure(Globals.iHIP_CIR).Text) / udtGlobal.dUnits
            udtMeas.CrotchLength = CDbl(txtMeasure(Globals.iCROTCH_LENGTH).Text) / udtGlobal.dUnits
            udtMeas.Height = CDbl(txtMeasure(Globals.iHEIGHT).Text) / udtGlobal.dUnits

            ' The cup letter must be copied into udtMeas before the next call, because
            ' GetUnderbustMeasurement reads udtMeas.BraCupSize, not the combo.
            udtMeas.BraCupSize = Trim(cmbBraSize.Text)
            udtMeas.BustPoint = CDbl(txtMeasure(Globals.iBUST_POINT).Text) / udtGlobal.dUnits
            ' UnderBust is ChestCir minus a cup offset k, so the difference ChestCir - UnderBust
            ' used below is just k: 3 for AA, one more per letter up to 20 for Q, and 4 for
            ' anything unlisted.
            udtMeas.UnderBust = GetUnderbustMeasurement()

            'calculate ..
            If Calc.BraBustCir = False Then 'Bust
                ' Worked example: ChestCir 36 and cup "C" give UnderBust 30 and k 6, so BraBustCir
                ' = 36 + 1 + 6 * 0.125 = 37.75; the box shows that value times dUnits after
                ' RoundQtr.
                udtMeas.BraBustCir = udtMeas.ChestCir + 1 + ((udtMeas.ChestCir - udtMeas.UnderBust) * 0.125)
                txtMeasure(Globals.iBRA_BUST_CIR).Text = RoundQtr(udtMeas.BraBustCir * udtGlobal.dUnits)
            Else
                udtMeas.BraBustCir = CDbl(txtMeasure(Globals.iBRA_BUST_CIR).Text) / udtGlobal.dUnits
            End If

            If Calc.BraBustPt = False Then 'Bust
                ' Depends only on BustPoint: a stored BustPoint of 8 gives 8 / 1.6 = 5.
                udtMeas.BraBustPt = udtMeas.BustPoint / 1.6
                txtMeasure(Globals.iBRA_BUST_PT).Text = RoundQtr(udtMeas.BraBustPt * udtGlobal.dUnits)
            Else
                udtMeas.BraBustPt = CDbl(txtMeasure(Globals.iBRA_BUST_PT).Text) / udtGlobal.dUnits
            End If

            If Calc.BustMound = False Then 'Bust
                ' Because the difference equals the cup offset, BustMound depends only on the cup
                ' letter: cup "C" gives 10 + 6 * 0.25 = 11.5 whatever the chest size.
                udtMeas.BustMound = 10 + ((udtMeas.ChestCir - udtMeas.UnderBust) * 0.25)
                txtMeasure(Globals.iBUST_MOUND).Text = RoundQtr(udtMeas.BustMound * udtGlobal.dUnits)
            Else
                udtMeas.BustMound = CDbl(txtMeasure(Globals.iBUST_MOUND).Text) / udtGlobal.dUnits
            End If

            If Calc.BustCurve = False Then 'Bust
                ' Cup "C" gives 14 + 6 * 0.25 = 15.5; like BustMound this depends on the cup
                ' letter alone.
                udtMeas.BustCurve = 14 + ((udtMeas.ChestCir - udtMeas.UnderBust) * 0.25)
                txtMeasure(Globals.iBUST_CURVE).Text = RoundQtr(udtMeas.BustCurve * udtGlobal.dUnits)
            Else
                udtMeas.BustCurve = CDbl(txtMeasure(Globals.iBUST_CURVE).Text) / udtGlobal.dUnits
            End If

            If Calc.BustRadius = False Then 'Bust
                ' Cup "C" gives 3.5 + 6 * 0.125 = 4.25; "AA" gives 3.5 + 3 * 0.125 = 3.875.
                udtMeas.BustRadius = 3.5 + ((udtMeas.ChestCir - udtMeas.UnderBust) * 0.125)
                txtMeasure(Globals.iBUST_RADIUS).Text = RoundQtr(udtMeas.BustRadius * udtGlobal.dUnits)
            Else
                udtMeas.BustRadius = CDbl(txtMeasure(Globals.iBUST_RADIUS).Text) / udtGlobal.dUnits
            End If

            ' Reached only when every read and calculation succeeded; an exception leaves
            ' gbCalcMeasures unchanged and the boxes possibly half updated.
            gbCalcMeasures = False
        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralErrorNoDialog(sProcName, ex)
        End Try
    End Sub


    ''' <summary>
    ''' Maps the stored cup letter to an offset subtracted from ChestCir, in stored units. Worked
    ''' example: ChestCir 36 with "D" returns 29. An empty or unlisted letter takes Case Else and
    ''' returns chest minus 4, the same as "A".
    ''' </summary>
    Friend Function GetUnderbustMeasurement() As Double
        'purpose:   'used to populate the measurement variables
        'return:    'return underbust value based on the measurement chart


        Select Case udtMeas.BraCupSize
            Case "AA"
                Return udtMeas.ChestCir - 3
            Case "A"
                Return udtMeas.ChestCir - 4
            Case "B"
                Return udtMeas.ChestCir - 5
            Case "C"
                Return udtMeas.ChestCir - 6
            Case "D"
                Return udtMeas.ChestCir - 7
            Case "E"
                Return udtMeas.ChestCir - 8
            Case "F"
                Return udtMeas.ChestCir - 9
            Case "G"
                Return udtMeas.ChestCir - 10
            Case "H"
                Return udtMeas.ChestCir - 11
            Case "I"
                Return udtMeas.ChestCir - 12
            Case "J"
                Return udtMeas.ChestCir - 13
            Case "K"
                Return udtMeas.ChestCir - 14
            Case "L"
                Return udtMeas.ChestCir - 15
            Case "M"
                Return udtMeas.ChestCir - 16
            Case "N"
                Return udtMeas.ChestCir - 17
            Case "O"
                Return udtMeas.ChestCir - 18
            Case "P"
                Return udtMeas.ChestCir - 19
            Case "Q"
                Return udtMeas.ChestCir - 20
            Case Else
                Return udtMeas.ChestCir - 4
        End Select

    End Function

    ''' <summary>
    ''' The list is cleared before refilling, so repeated calls do not duplicate entries; the
    ''' sixteen letters run from AA to O. The combo text is then set from udtMeas so a loaded chart
    ''' shows its saved cup.
    ''' </summary>
    Friend Sub LoadBraSizeCombo()
        'purpose:   'used to populate the bra size combo in the measurement tab 
        Try

            cmbBraSize.Properties.Items.Clear()
            cmbBraSize.Properties.Items.Add("AA")
            cmbBraSize.Properties.Items.Add("A")
            cmbBraSize.Properties.Items.Add("B")
            cmbBraSize.Properties.Items.Add("C")
            cmbBraSize.Properties.Items.Add("D")
            cmbBraSize.Properties.Items.Add("E")
            cmbBraSize.Properties.Items.Add("F")
            cmbBraSize.Properties.Items.Add("G")
            cmbBraSize.Properties.Items.Add("H")
            cmbBraSize.Properties.Items.Add("I")
            cmbBraSize.Properties.Items.Add("J")
            cmbBraSize.Properties.Items.Add("K")
            cmbBraSize.Properties.Items.Add("L")
            cmbBraSize.Properties.Items.Add("M")
            cmbBraSize.Properties.Items.Add("N")
            cmbBraSize.Properties.Items.Add("O")

            cmbBraSize.Text = udtMeas.BraCupSize

        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralErrorNoDialog(sProcName, ex)
        End Try
    End Sub

    ''' <summary>
    ''' The list is cleared and refilled with twenty-two sizes, then set to the stored age. The "mo"
    ''' entries match the infant case in SetMeasures, the spaced "T" entries the toddler case, and
    ''' all the others fall to the child case there.
    ''' </summary>
    Friend Sub LoadAgeCombo()
        'purpose:   'used to populate the age combo box in frmMain
        ''add option for children

        Try
            cmbAge.Properties.Items.Clear()

            cmbAge.Properties.Items.Add("0 mo")
            cmbAge.Properties.Items.Add("3 mo")
            cmbAge.Properties.Items.Add("6 mo")
            cmbAge.Properties.Items.Add("9 mo")
            cmbAge.Properties.Items.Add("12 mo")
            cmbAge.Properties.Items.Add("18 mo")

            cmbAge.Properties.Items.Add("2 T")
            cmbAge.Properties.Items.Add("3 T")
            cmbAge.Properties.Items.Add("4 T")

            cmbAge.Properties.Items.Add("5")
            cmbAge.Properties.Items.Add("6") 'GNV-4
            cmbAge.Properties.Items.Add("6X") 'GNV-4
            cmbAge.Properties.Items.Add("7")
            cmbAge.Properties.Items.Add("8")
            cmbAge.Properties.Items.Add("9")
            cmbAge.Properties.Items.Add("10")
            cmbAge.Properties.Items.Add("11")
            cmbAge.Properties.Items.Add("12")
            cmbAge.Properties.Items.Add("13")
            cmbAge.Properties.Items.Add("14")
            cmbAge.Properties.Items.Add("15")
            cmbAge.Properties.Items.Add("16")

            cmbAge.Text = udtMeas.Age

        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralErrorNoDialog(sProcName, ex)
        End Try
    End Sub

    Friend Sub GetStretchReduction()
        'purpose:   'used to populate the measurement variables

        'UPDATE:  '1.13.2015 moved from the combo box code 
        'stretch reduction determined by body type - not the garment
        'also only matters if 4 way is chosen - - else there is no stretch 
        '-- unless the garment is lingerie where we have a choice by the user
        '--- so only set ease values if 4 way is chosen or the garment is one of the lingerie items (1/23 added dance and rVELSANIA)
        '1 24 2022 GNV-24 added rVELSANIA to the lingerie


        Try

            ' Type 0 or 1 enters this branch; type 2 enters neither branch and leaves ease
            ' untouched; a type above 2 zeroes ease only when the default ZeroEase is set.
            If udtSetting.StretchType < 2 Then

                ' Outside a style load the three eases are reset to defaults; during a style load
                ' the values already in udtSetting are kept and only displayed.
                If gbLoadStyle = False Then
                    udtSetting.ChestEase = udtDefault.ChestEase
                    udtSetting.WaistEase = udtDefault.WaistEase
                    udtSetting.HipEase = udtDefault.HipEase
                End If

                ' An inner dress forces chest ease to zero in both the setting and the combo;
                ' other garments show the stored ease times dUnits through RoundNum, or the
                ' literal "0" when it is zero. Each combo write is skipped when that combo does
                ' not exist, while udtSetting is still updated.
                Select Case giGarmentType 'gintTab
                    Case Globals.iINNERDRESS
                        udtSetting.ChestEase = 0
                        If cmbChestEase IsNot Nothing Then cmbChestEase.Text = "0"
                    Case Else
                        If udtSetting.ChestEase = 0 Then
                            If cmbChestEase IsNot Nothing Then cmbChestEase.Text = "0"
                        Else
                            If cmbChestEase IsNot Nothing Then cmbChestEase.Text = RoundNum(udtSetting.ChestEase * udtGlobal.dUnits).ToString
                        End If
                End Select

                Select Case giGarmentType 'gintTab
                    Case Globals.iINNERDRESS
                        udtSetting.WaistEase = 0
                        If cmbWaistEase IsNot Nothing Then cmbWaistEase.Text = "0"
                    Case Else
                        If udtSetting.WaistEase = 0 Then
                            If cmbWaistEase IsNot Nothing Then cmbWaistEase.Text = "0"
                        Else
                            If cmbWaistEase IsNot Nothing Then cmbWaistEase.Text = (RoundNum(udtSetting.WaistEase * udtGlobal.dUnits)).ToString
                        End If
                End Select

                Select Case giGarmentType 'gintTab
                    Case Globals.iINNERDRESS
                        udtSetting.HipEase = 0
                        If cmbHipEase IsNot Nothing Then cmbHipEase.Text = "0"
                    Case Else
                        If udtSetting.HipEase = 0 Then
                            If cmbHipEase IsNot Nothing Then cmbHipEase.Text = "0"
                        Else
                            If cmbHipEase IsNot Nothing Then cmbHipEase.Text = RoundNum(udtSetting.HipEase * udtGlobal.dUnits).ToString
                        End If
                End Select
            ElseIf udtSetting.StretchType > 2 Then
                ' Ease is zeroed in the combos and in udtSetting together only when the default
                ' allows zero ease; otherwise the current ease values stay.
                If udtDefault.ZeroEase = True Then
                    If cmbChestEase IsNot Nothing Then cmbChestEase.Text = "0"
                    If cmbWaistEase IsNot Nothing Then cmbWaistEase.Text = "0"
                    If cmbHipEase IsNot Nothing Then cmbHipEase.Text = "0"
                    udtSetting.ChestEase = 0
                    udtSetting.WaistEase = 0
                    udtSetting.HipEase = 0
                End If
            End If

            'set stretchreduction value
            '1-24-2022 added FourWayStretchReduction

            udtSetting.FourWayStretchReduction = 1

            ' FourWayStretchReduction was reset to 1 just above, so only type 7 changes it. Worked
            ' example: type 3 sets StretchReduction to 0.96.
            Select Case udtSetting.StretchType
                Case 0 '0 - No Stretch
                    udtSetting.StretchReduction = 1
                Case 1 '1 - 5%
                    udtSetting.StretchReduction = 0.99
                Case 2 '2 - 8%
                    udtSetting.StretchReduction = 0.98
                Case 3 '3 - 12%
                    udtSetting.StretchReduction = 0.96
                Case 4 '4 - 15%
                    udtSetting.StretchReduction = 0.94
                Case 5 '5 - 30%
                    udtSetting.StretchReduction = 0.85
                Case 6 '6 - 50%
                    udtSetting.StretchReduction = 0.8
                Case 7 '7 - 4WayStretch
                    udtSetting.StretchReduction = 0.9
                    ' For type 7, baby blankets and pattern charts get 0.9 for both factors, while
                    ' every other garment gets 0.9 and a four-way factor of 0.95.
                    Select Case giGarmentType

                        Case Globals.iBABYBLANKETS, Globals.iPATTCHART
                            udtSetting.FourWayStretchReduction = 0.9

                        Case Else
                            udtSetting.FourWayStretchReduction = 0.95
                    End Select
                Case 8 '8 - 3WayStretch, woven bottoms
                    udtSetting.StretchReduction = 0.8
                ' Any type not listed, including a negative one, means no reduction, a factor of
                ' 1.
                Case Else
                    udtSetting.StretchReduction = 1
            End Select

        Catch ex As Exception
            ' Errors here go to GeneralError, not the GeneralErrorNoDialog used by several of the
            ' form routines above.
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, ex)
        End Try


    End Sub

    ''' <summary>
    ''' Uses the same factor table as GetStretchReduction but writes PantyStretchReduction. It also
    ''' resets FourWayStretchReduction to 1 and sets it to 0.95 for four-way stretch whatever the
    ''' garment, overwriting what GetStretchReduction set. Worked example: type 7 on baby blankets
    ''' first gives 0.9, then a panty type of no stretch puts it back to 1.
    ''' </summary>
    Friend Sub GetPantyStretchReduction()
        'purpose:   'used to populate the measurement variables
        'set stretchreduction value
        '1-24-2022 added FourWayStretchReduction

        Try

            udtSetting.FourWayStretchReduction = 1
            Select Case udtSetting.PantyStretchType
                Case Globals.iNOSTRETCH     '0 - No Stretch
                    udtSetting.PantyStretchReduction = 1
                Case Globals.i5PCT         '1 - 5%
                    udtSetting.PantyStretchReduction = 0.99
                Case Globals.i8PCT         '2 - 8%
                    udtSetting.PantyStretchReduction = 0.98
                Case Globals.i12PCT        '3 - 12%
                    udtSetting.PantyStretchReduction = 0.96
                Case Globals.i15PCT        '4 - 15%
                    udtSetting.PantyStretchReduction = 0.94
                Case Globals.i30PCT        '5 - 30%
                    udtSetting.PantyStretchReduction = 0.85
                Case Globals.i50PCT        '6 - 50%
                    udtSetting.PantyStretchReduction = 0.8
                Case Globals.i4WAYSTRETCH  '7 - 4WayStretch
                    udtSetting.PantyStretchReduction = 0.9
                    udtSetting.FourWayStretchReduction = 0.95
                Case Globals.i3WAYSTRETCH  '8 - 3WayStretch, woven bottoms
                    udtSetting.PantyStretchReduction = 0.8
                Case Else
                    udtSetting.PantyStretchReduction = 1
            End Select

        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, ex)
        End Try

    End Sub

    ''' <summary>
    ''' Five independent slots, 0 to 4, each mapped through the same table from its own stretch type
    ''' to its own reduction factor; FourWayStretchReduction is not touched. Worked example:
    ''' BraStretchType2 set to i30PCT gives BraStretchReduction2 = 0.85, and an unlisted type gives
    ''' 1.
    ''' </summary>
    Friend Sub GetBraStretchReduction()
        'purpose:   'used to populate the measurement variables
        'Panty must be zero ease, inner cup must be zero or lower
        'outer cup may be lower - set by csm_Bra[1]StretchType ..
        '5/25/2016 added new menu item in setup menu to turn off all bra stretch (inner cup, outer cup and strap tab)


        'Purpose:   assign stretch reduction percentages


        Try
            'Bra
            Select Case udtSetting.BraStretchType0
                Case Globals.iNOSTRETCH     '0 - No Stretch
                    udtSetting.BraStretchReduction0 = 1
                Case Globals.i5PCT         '1 - 5%
                    udtSetting.BraStretchReduction0 = 0.99
                Case Globals.i8PCT         '2 - 8%
                    udtSetting.BraStretchReduction0 = 0.98
                Case Globals.i12PCT        '3 - 12%
                    udtSetting.BraStretchReduction0 = 0.96
                Case Globals.i15PCT        '4 - 15%
                    udtSetting.BraStretchReduction0 = 0.94
                Case Globals.i30PCT        '5 - 30%
                    udtSetting.BraStretchReduction0 = 0.85
                Case Globals.i50PCT        '6 - 50%
                    udtSetting.BraStretchReduction0 = 0.8
                Case Globals.i4WAYSTRETCH  '7 - 4WayStretch (i.e. 75% elasticity)
                    udtSetting.BraStretchReduction0 = 0.9
                Case Globals.i3WAYSTRETCH  '8 - 3WayStretch, woven bottoms
                    udtSetting.BraStretchReduction0 = 0.8
                Case Else
                    udtSetting.BraStretchReduction0 = 1
            End Select

            ' Slot 1 follows the same mapping as slot 0, so changing one table's factors does not
            ' change the others; each slot has to be edited separately.
            Select Case udtSetting.BraStretchType1
                Case Globals.iNOSTRETCH     '0 - No Stretch
                    udtSetting.BraStretchReduction1 = 1
                Case Globals.i5PCT         '1 - 5%
                    udtSetting.BraStretchReduction1 = 0.99
                Case Globals.i8PCT         '2 - 8%
                    udtSetting.BraStretchReduction1 = 0.98
                Case Globals.i12PCT        '3 - 12%
                    udtSetting.BraStretchReduction1 = 0.96
                Case Globals.i15PCT        '4 - 15%
                    udtSetting.BraStretchReduction1 = 0.94
                Case Globals.i30PCT        '5 - 30%
                    udtSetting.BraStretchReduction1 = 0.85
                Case Globals.i50PCT        '6 - 50%
                    udtSetting.BraStretchReduction1 = 0.8
                Case Globals.i4WAYSTRETCH  '7 - 4WayStretch
                    udtSetting.BraStretchReduction1 = 0.9
                Case Globals.i3WAYSTRETCH  '8 - 3WayStretch, woven bottoms
                    udtSetting.BraStretchReduction1 = 0.8
                Case Else
                    udtSetting.BraStretchReduction1 = 1
            End Select

            Select Case udtSetting.BraStretchType2
                Case Globals.iNOSTRETCH     '0 - No Stretch
                    udtSetting.BraStretchReduction2 = 1
                Case Globals.i5PCT         '1 - 5%
                    udtSetting.BraStretchReduction2 = 0.99
                Case Globals.i8PCT         '2 - 8%
                    udtSetting.BraStretchReduction2 = 0.98
                Case Globals.i12PCT        '3 - 12%
                    udtSetting.BraStretchReduction2 = 0.96
                Case Globals.i15PCT        '4 - 15%
                    udtSetting.BraStretchReduction2 = 0.94
                Case Globals.i30PCT        '5 - 30%
                    udtSetting.BraStretchReduction2 = 0.85
                Case Globals.i50PCT        '6 - 50%
                    udtSetting.BraStretchReduction2 = 0.8
                Case Globals.i4WAYSTRETCH  '7 - 4WayStretch
                    udtSetting.BraStretchReduction2 = 0.9
                Case Globals.i3WAYSTRETCH  '8 - 3WayStretch, woven bottoms
                    udtSetting.BraStretchReduction2 = 0.8
                Case Else
                    udtSetting.BraStretchReduction2 = 1
            End Select

            Select Case udtSetting.BraStretchType3
                Case Globals.iNOSTRETCH     '0 - No Stretch
                    udtSetting.BraStretchReduction3 = 1
                Case Globals.i5PCT         '1 - 5%
                    udtSetting.BraStretchReduction3 = 0.99
                Case Globals.i8PCT         '2 - 8%
                    udtSetting.BraStretchReduction3 = 0.98
                Case Globals.i12PCT        '3 - 12%
                    udtSetting.BraStretchReduction3 = 0.96
                Case Globals.i15PCT        '4 - 15%
                    udtSetting.BraStretchReduction3 = 0.94
                Case Globals.i30PCT        '5 - 30%
                    udtSetting.BraStretchReduction3 = 0.85
                Case Globals.i50PCT        '6 - 50%
                    udtSetting.BraStretchReduction3 = 0.8
                Case Globals.i4WAYSTRETCH  '7 - 4WayStretch
                    udtSetting.BraStretchReduction3 = 0.9
                Case Globals.i3WAYSTRETCH  '8 - 3WayStretch, woven bottoms
                    udtSetting.BraStretchReduction3 = 0.8
                Case Else
                    udtSetting.BraStretchReduction3 = 1
            End Select

            Select Case udtSetting.BraStretchType4
                Case Globals.iNOSTRETCH     '0 - No Stretch
                    udtSetting.BraStretchReduction4 = 1
                Case Globals.i5PCT         '1 - 5%
                    udtSetting.BraStretchReduction4 = 0.99
                Case Globals.i8PCT         '2 - 8%
                    udtSetting.BraStretchReduction4 = 0.98
                Case Globals.i12PCT        '3 - 12%
                    udtSetting.BraStretchReduction4 = 0.96
                Case Globals.i15PCT        '4 - 15%
                    udtSetting.BraStretchReduction4 = 0.94
                Case Globals.i30PCT        '5 - 30%
                    udtSetting.BraStretchReduction4 = 0.85
                Case Globals.i50PCT        '6 - 50%
                    udtSetting.BraStretchReduction4 = 0.8
                Case Globals.i4WAYSTRETCH  '7 - 4WayStretch
                    udtSetting.BraStretchReduction4 = 0.9
                Case Globals.i3WAYSTRETCH  '8 - 3WayStretch, woven bottoms
                    udtSetting.BraStretchReduction4 = 0.8
                Case Else
                    udtSetting.BraStretchReduction4 = 1
            End Select

        Catch ex As Exception
            ' Any exception in the five lookups is passed to GeneralError; slots assigned before
            ' the failure keep their new factors.
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, ex)
        End Try

    End Sub

End Module
