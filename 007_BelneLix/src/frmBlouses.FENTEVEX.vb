Partial Public Class frmBlouses
    ''' <summary>
    ''' 007's dart routines (SetFrontDartStyles, SetBackDartStyles) set the train buttons for every garment type but
    ''' jumpsuits (5), which this screen lacks: the arrays take hidden buttons, as on the Skirts screen its dart button 0.
    ''' </summary>
    Protected Overrides Sub OnLoad(e As EventArgs)
        For i As Integer = 0 To 2
            TrainStyleBtns(i) = NewKnitOption(optHemSweep1, "optTrain" & i, i, "", 105)
            TrainHemBtns(i + 1) = NewKnitOption(optHemSweep1, "optTrainHem" & i + 1, i + 1, "", 106)
            TrainWaistBtns(i + 1) = NewKnitOption(optHemSweep1, "optTrainWaist" & i + 1, i + 1, "", 107)
            TrainStyleBtns(i).Visible = False
            TrainHemBtns(i + 1).Visible = False
            TrainWaistBtns(i + 1).Visible = False
        Next
        MyBase.OnLoad(e)
        SetKnitScreenOptions()
    End Sub
End Class
