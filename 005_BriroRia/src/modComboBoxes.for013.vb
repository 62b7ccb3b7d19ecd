' modComboBoxes routines of modComboBoxes.vb that 013 also compile (linked).
Imports System.Math
Imports System.Reflection
Imports DevExpress.XtraEditors

Partial Module modComboBoxes

    ''' <summary>
    ''' Runs the swimwear loaders in a fixed order inside one Try, so an exception in any loader
    ''' skips every loader after it.
    ''' </summary>
    Friend Sub LoadSwimwearComboBoxes()
        Try 'load the combo boxes
            LoadSeamsCombo()
            LoadEaseComboBoxes()
            LoadNecklineComboBoxes()
            LoadShapeSettings()
            LoadDartComboBoxes()
            LoadShoulderComboBoxes()
            LoadHemlineComboBoxes()
            LoadYokeComboBoxes()
            LoadDetailsComboBoxes()
            LoadUpperComboBoxes()
            LoadLowerComboBoxes()
            LoadCrotchComboBoxes()
            LoadStretchComboBoxes()
        Catch ex As Exception
            ' The failure is reported under this method's name through the no-dialog error
            ' routine, and loading then stops.
            Dim name As String = MethodBase.GetCurrentMethod().Name
            GeneralErrorNoDialog(name, ex)
        End Try
    End Sub

End Module
