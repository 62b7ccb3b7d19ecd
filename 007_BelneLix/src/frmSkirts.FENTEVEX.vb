Partial Public Class frmSkirts
    ''' <summary>
    ''' 007's skirt routines show the skirt's length in cmbLength (SetSkirtLength, SetHemTreatmentOptions), which this
    ''' screen names cmbSkirtLength, and check waist dart button 0 for an unfitted skirt (SetSkirtNumF/BWaistDarts),
    ''' which this screen lacks: the arrays LoadSkirtControlArrays filled take them, the button 0 hidden.
    ''' </summary>
    Protected Overrides Sub OnLoad(e As EventArgs)
        modGlobalControls.cmbLength = cmbSkirtLength
        FWaistDartBtns(0) = NewKnitOption(optFWaistDarts1, "optFWaistDarts0", 0, "0 Darts", optFWaistDarts1.Properties.RadioGroupIndex)
        BWaistDartBtns(0) = NewKnitOption(optBWaistDarts1, "optBWaistDarts0", 0, "0 Darts", optBWaistDarts1.Properties.RadioGroupIndex)
        FWaistDartBtns(0).Visible = False
        BWaistDartBtns(0).Visible = False
        MyBase.OnLoad(e)
    End Sub
End Class
