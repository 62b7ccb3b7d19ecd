''' <summary>
''' The optional page of frmMeasure: ten named lengths and ten measurements with their own
''' labels, kept in udtOptionalChart (ChartsOptional table, through modMeasuresOptionalDB).
''' Values are stored in inches and shown in the current units.
''' </summary>
Module modMeasuresOptional

    ''' <summary>
    ''' Each of the three box lists must keep this order, because the chart's fields are read and
    ''' written by index: index 0 is ShortLength here and Meas1 or MeasText1 in the other two lists.
    ''' </summary>
    Private Function OptionalBoxes() As FocusedTextBox.FocusedTextBox()
        With frmMeasure
            Return New FocusedTextBox.FocusedTextBox() {.txtShortLength, .txtKneeLength, .txtFloorLength, .txtInseamLength, .txtElbowLength,
                .txtWristLength, .txtKneeDepth, .txtUnderBust, .txtHighHipCir, .txtSideseamFloor}
        End With
    End Function

    Private Function MeasBoxes() As FocusedTextBox.FocusedTextBox()
        With frmMeasure
            Return New FocusedTextBox.FocusedTextBox() {.txtMeas1, .txtMeas2, .txtMeas3, .txtMeas4, .txtMeas5, .txtMeas6, .txtMeas7, .txtMeas8, .txtMeas9, .txtMeas10}
        End With
    End Function

    Private Function LabelBoxes() As FocusedTextBox.FocusedTextBox()
        With frmMeasure
            Return New FocusedTextBox.FocusedTextBox() {.lblMeas1, .lblMeas2, .lblMeas3, .lblMeas4, .lblMeas5, .lblMeas6, .lblMeas7, .lblMeas8, .lblMeas9, .lblMeas10}
        End With
    End Function

    ''' <summary>
    ''' A blank or non-numeric box counts as 0, and 0 is what ToBox shows as blank, so empty boxes
    ''' stay empty after a save and reload.
    ''' </summary>
    Private Function FromBox(ByVal txt As FocusedTextBox.FocusedTextBox) As Double
        If txt.Text = "" OrElse Not IsNumeric(txt.Text) Then Return 0
        ' The typed value is turned into inches by dividing by udtGlobal.dUnits, then RoundNum
        ' rounds it; with English units a quotient of 10.3 has none of the listed fractions and
        ' rounds to the quarter, 10.25.
        Return RoundNum(CDbl(txt.Text) / udtGlobal.dUnits)
    End Function

    Private Function ToBox(ByVal dValue As Double) As String
        ' A zero value shows as an empty box rather than "0", so unset measurements look
        ' unentered.
        If dValue = 0 Then Return ""
        ' Multiplying by udtGlobal.dUnits turns inches back into the current units before rounding
        ' to udtGlobal.RoundUnits decimals.
        Return Math.Round(dValue * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
    End Function

    ''' <summary>frmMeasure's optional page into udtOptionalChart, before a save.</summary>
    Friend Sub GetOptionalMeasures()
        Try
            Dim t() As FocusedTextBox.FocusedTextBox = OptionalBoxes()
            Dim m() As FocusedTextBox.FocusedTextBox = MeasBoxes()
            Dim l() As FocusedTextBox.FocusedTextBox = LabelBoxes()
            With udtOptionalChart
                ' ShortLength, KneeLength, FloorLength, InseamLength, KneeDepth and SideseamFloor
                ' pass through CInt and are stored as whole numbers, rounded half to even, so 32.5
                ' becomes 32 and 33.5 becomes 34.
                .ShortLength = CInt(FromBox(t(0)))
                .KneeLength = CInt(FromBox(t(1)))
                .FloorLength = CInt(FromBox(t(2)))
                .InseamLength = CInt(FromBox(t(3)))
                .ElbowLength = FromBox(t(4))
                .WristLength = FromBox(t(5))
                .KneeDepth = CInt(FromBox(t(6)))
                .UnderBust = FromBox(t(7))
                .HighHipCir = FromBox(t(8))
                .SideseamFloor = CInt(FromBox(t(9)))
                .Meas1 = FromBox(m(0)) : .Meas2 = FromBox(m(1)) : .Meas3 = FromBox(m(2)) : .Meas4 = FromBox(m(3)) : .Meas5 = FromBox(m(4))
                .Meas6 = FromBox(m(5)) : .Meas7 = FromBox(m(6)) : .Meas8 = FromBox(m(7)) : .Meas9 = FromBox(m(8)) : .Meas10 = FromBox(m(9))
                ' Label text is copied exactly as typed, blanks included.
                .MeasText1 = l(0).Text : .MeasText2 = l(1).Text : .MeasText3 = l(2).Text : .MeasText4 = l(3).Text : .MeasText5 = l(4).Text
                .MeasText6 = l(5).Text : .MeasText7 = l(6).Text : .MeasText8 = l(7).Text : .MeasText9 = l(8).Text : .MeasText10 = l(9).Text
            End With
        Catch ex As Exception
            ' An exception part way through leaves the fields already assigned above holding their
            ' new values.
            GeneralError(System.Reflection.MethodBase.GetCurrentMethod().Name, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Loads the optional record of the chart named in udtMeas.ChartName into the optional page;
    ''' a chart without one gets a cleared page.
    ''' </summary>
    Friend Sub OpenOptionalMeasurementChart()
        Try
            ' Clearing first means a chart with no optional record shows no values left from the
            ' previously opened chart.
            ClearOptionalChart()
            If CheckForOptionalMeasurementRecord() = False Then Exit Sub
            LoadOptionalMeasurementChart()

            Dim t() As FocusedTextBox.FocusedTextBox = OptionalBoxes()
            Dim m() As FocusedTextBox.FocusedTextBox = MeasBoxes()
            Dim l() As FocusedTextBox.FocusedTextBox = LabelBoxes()
            With udtOptionalChart
                ' Values come back through ToBox, so zeros stay blank and the rest are shown in
                ' the current units.
                t(0).Text = ToBox(.ShortLength) : t(1).Text = ToBox(.KneeLength) : t(2).Text = ToBox(.FloorLength)
                t(3).Text = ToBox(.InseamLength) : t(4).Text = ToBox(.ElbowLength) : t(5).Text = ToBox(.WristLength)
                t(6).Text = ToBox(.KneeDepth) : t(7).Text = ToBox(.UnderBust) : t(8).Text = ToBox(.HighHipCir)
                t(9).Text = ToBox(.SideseamFloor)
                Dim dMeas() As Double = {.Meas1, .Meas2, .Meas3, .Meas4, .Meas5, .Meas6, .Meas7, .Meas8, .Meas9, .Meas10}
                Dim sText() As String = {.MeasText1, .MeasText2, .MeasText3, .MeasText4, .MeasText5, .MeasText6, .MeasText7, .MeasText8, .MeasText9, .MeasText10}
                For i As Integer = 0 To 9
                    m(i).Text = ToBox(dMeas(i))
                    ' A label that is Nothing is shown as an empty string.
                    l(i).Text = If(sText(i), "")
                Next
            End With
        Catch ex As Exception
            GeneralError(System.Reflection.MethodBase.GetCurrentMethod().Name, ex)
        End Try
    End Sub

    ''' <summary>Empties the optional page and the chart's optional values; default labels stay.</summary>
    Friend Sub ClearOptionalChart()
        Try
            For Each txt As FocusedTextBox.FocusedTextBox In OptionalBoxes()
                txt.Text = ""
            Next
            For Each txt As FocusedTextBox.FocusedTextBox In MeasBoxes()
                txt.Text = ""
            Next
            ' The label boxes are emptied as well, and SetDefaultMeasurementLabels can fill them
            ' again from the DMeasText fields, which this method leaves untouched.
            For Each txt As FocusedTextBox.FocusedTextBox In LabelBoxes()
                txt.Text = ""
            Next
            ' With every value zeroed, CheckForOptionalData returns False until new optional
            ' values are read in.
            With udtOptionalChart
                .ShortLength = 0 : .KneeLength = 0 : .FloorLength = 0 : .InseamLength = 0 : .ElbowLength = 0
                .WristLength = 0 : .KneeDepth = 0 : .UnderBust = 0 : .HighHipCir = 0 : .SideseamFloor = 0
                .Meas1 = 0 : .Meas2 = 0 : .Meas3 = 0 : .Meas4 = 0 : .Meas5 = 0 : .Meas6 = 0 : .Meas7 = 0 : .Meas8 = 0 : .Meas9 = 0 : .Meas10 = 0
                .MeasText1 = "" : .MeasText2 = "" : .MeasText3 = "" : .MeasText4 = "" : .MeasText5 = ""
                .MeasText6 = "" : .MeasText7 = "" : .MeasText8 = "" : .MeasText9 = "" : .MeasText10 = ""
            End With
        Catch ex As Exception
            GeneralError(System.Reflection.MethodBase.GetCurrentMethod().Name, ex)
        End Try
    End Sub

    ''' <summary>Puts the saved default labels (udtOptionalChart.DMeasText*) into the label boxes.</summary>
    Friend Sub SetDefaultMeasurementLabels()
        Try
            Dim l() As FocusedTextBox.FocusedTextBox = LabelBoxes()
            With udtOptionalChart
                Dim sText() As String = {.DMeasText1, .DMeasText2, .DMeasText3, .DMeasText4, .DMeasText5, .DMeasText6, .DMeasText7, .DMeasText8, .DMeasText9, .DMeasText10}
                For i As Integer = 0 To 9
                    ' Only a non-empty default replaces a box's text; VB compares Nothing as equal
                    ' to "", so a missing default also leaves the box as it is.
                    If sText(i) <> "" Then l(i).Text = sText(i)
                Next
            End With
        Catch ex As Exception
            GeneralError(System.Reflection.MethodBase.GetCurrentMethod().Name, ex)
        End Try
    End Sub

End Module
