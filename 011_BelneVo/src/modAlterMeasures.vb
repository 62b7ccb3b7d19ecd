''' <summary>
''' Moves measurements between udtMeas and frmAlter's measurement page: txtMeasure holds the
''' client's chart, txtBMeasure the base size's. Fields show udtMeas values in the current units
''' (udtGlobal.dUnits); udtMeas keeps inches, as the chart tables do.
''' </summary>
Module modAlterMeasures

    ''' <summary>
    ''' Converts a field to inches by dividing the shown value by udtGlobal.dUnits, then rounding
    ''' with RoundNum. For example, a dUnits of 2.54 turns "91.44" into 36. A missing box, empty
    ''' text or non-numeric text returns dOld, so a blank field leaves the stored measure unchanged.
    ''' </summary>
    Private Function MeasFromText(ByVal txt As FocusedTextBox.FocusedTextBox, ByVal dOld As Double) As Double
        If txt Is Nothing OrElse txt.Text = "" OrElse Not IsNumeric(txt.Text) Then Return dOld
        Return RoundNum(CDbl(txt.Text) / udtGlobal.dUnits)
    End Function

    ''' <summary>
    ''' The reverse of MeasFromText: inches times dUnits, rounded to udtGlobal.RoundUnits decimals.
    ''' With 36, dUnits 2.54 and RoundUnits 1, this gives 91.44, shown as "91.4".
    ''' </summary>
    Private Function MeasToText(ByVal dValue As Double) As String
        Return Math.Round(dValue * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
    End Function

    ''' <summary>
    ''' The client page and the base size page both read into the one udtMeas, so reading one page
    ''' overwrites whatever the other put there. txt must have a box at each m* index used here, or
    ''' indexing throws.
    ''' </summary>
    Private Sub ReadMeasures(ByVal txt() As FocusedTextBox.FocusedTextBox, ByVal cboBra As DevExpress.XtraEditors.ComboBoxEdit)
        With udtMeas
            .ChestCir = MeasFromText(txt(mChest), .ChestCir)
            .Cb = MeasFromText(txt(mCb), .Cb)
            .BWidth = MeasFromText(txt(mBWidth), .BWidth)
            .BSlope = MeasFromText(txt(mBSlope), .BSlope)
            .NeckCir = MeasFromText(txt(mNeck), .NeckCir)
            .WaistCir = MeasFromText(txt(mWaist), .WaistCir)
            .HipCir = MeasFromText(txt(mHip), .HipCir)
            .CrotchLength = MeasFromText(txt(mCrotchLength), .CrotchLength)
            .ShWrist = MeasFromText(txt(mShWrist), .ShWrist)
            .Bicep = MeasFromText(txt(mBicep), .Bicep)
            .Height = MeasFromText(txt(mHeight), .Height)
            .BustDepth = MeasFromText(txt(mBustDepth), .BustDepth)
            .BustPoint = MeasFromText(txt(mBustPt), .BustPoint)
            .BraBustCir = MeasFromText(txt(mBraBust), .BraBustCir)
            .BraBustPt = MeasFromText(txt(mBraBustPt), .BraBustPt)
            .BustMound = MeasFromText(txt(mBustMound), .BustMound)
            .BustCurve = MeasFromText(txt(mBustCurve), .BustCurve)
            .BustRadius = MeasFromText(txt(mBustRadius), .BustRadius)
            ' An empty or missing cup combo leaves BraCupSize unchanged.
            If cboBra IsNot Nothing AndAlso cboBra.Text <> "" Then .BraCupSize = cboBra.Text
            ' The record is tagged with the current units and marked active, even though the
            ' values themselves stay in inches.
            .Units = udtGlobal.iUnits
            .ChartActive = True
        End With
    End Sub

    ''' <summary>
    ''' Writes the same 18 measures ReadMeasures reads, but not the bra cup, which is set separately
    ''' through the cup combos.
    ''' </summary>
    Private Sub ShowMeasures(ByVal txt() As FocusedTextBox.FocusedTextBox)
        With udtMeas
            txt(mChest).Text = MeasToText(.ChestCir)
            txt(mCb).Text = MeasToText(.Cb)
            txt(mBWidth).Text = MeasToText(.BWidth)
            txt(mBSlope).Text = MeasToText(.BSlope)
            txt(mNeck).Text = MeasToText(.NeckCir)
            txt(mWaist).Text = MeasToText(.WaistCir)
            txt(mHip).Text = MeasToText(.HipCir)
            txt(mCrotchLength).Text = MeasToText(.CrotchLength)
            txt(mShWrist).Text = MeasToText(.ShWrist)
            txt(mBicep).Text = MeasToText(.Bicep)
            txt(mHeight).Text = MeasToText(.Height)
            txt(mBustDepth).Text = MeasToText(.BustDepth)
            txt(mBustPt).Text = MeasToText(.BustPoint)
            txt(mBraBust).Text = MeasToText(.BraBustCir)
            txt(mBraBustPt).Text = MeasToText(.BraBustPt)
            txt(mBustMound).Text = MeasToText(.BustMound)
            txt(mBustCurve).Text = MeasToText(.BustCurve)
            txt(mBustRadius).Text = MeasToText(.BustRadius)
        End With
    End Sub

    ''' <summary>The client's fields into udtMeas.</summary>
    Friend Sub GetAlterMeasures()
        Try
            ' If a read fails, GeneralError reports it and udtMeas keeps the fields already read
            ' before the failure.
            ReadMeasures(txtMeasure, cmbBraSize)
        Catch ex As Exception
            GeneralError(System.Reflection.MethodBase.GetCurrentMethod().Name, ex)
        End Try
    End Sub

    ''' <summary>udtMeas into the client's fields.</summary>
    Friend Sub SetAlterMeasures()
        Try
            ShowMeasures(txtMeasure)
        Catch ex As Exception
            GeneralError(System.Reflection.MethodBase.GetCurrentMethod().Name, ex)
        End Try
    End Sub

    ''' <summary>The base size's fields into udtMeas.</summary>
    Friend Sub GetAlterBaseMeasures()
        Try
            ReadMeasures(txtBMeasure, cboBBraSize)
        Catch ex As Exception
            GeneralError(System.Reflection.MethodBase.GetCurrentMethod().Name, ex)
        End Try
    End Sub

    ''' <summary>udtMeas into the base size's fields.</summary>
    Friend Sub SetAlterBaseMeasures()
        Try
            ShowMeasures(txtBMeasure)
        Catch ex As Exception
            GeneralError(System.Reflection.MethodBase.GetCurrentMethod().Name, ex)
        End Try
    End Sub

    ''' <summary>The base size's bra cup combo, with the same sizes as LoadBraSizeCombo.</summary>
    Friend Sub LoadBaseBraSizeCombo()
        Try
            cboBBraSize.Properties.Items.Clear()
            ' Cup sizes AA to O. The combo is cleared first so reloading does not add them twice,
            ' and it then shows whatever cup udtMeas holds at that moment.
            For Each sCup As String In New String() {"AA", "A", "B", "C", "D", "E", "F", "G", "H", "I", "J", "K", "L", "M", "N", "O"}
                cboBBraSize.Properties.Items.Add(sCup)
            Next
            cboBBraSize.Text = udtMeas.BraCupSize
        Catch ex As Exception
            GeneralErrorNoDialog(System.Reflection.MethodBase.GetCurrentMethod().Name, ex)
        End Try
    End Sub

End Module
