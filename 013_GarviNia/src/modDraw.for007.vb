' modDraw routines of modDraw.vb that 007 also compile (linked): moved here as they stand.
Imports CADEngine.NET

Partial Module modDraw

    ' ********************************************************************************************
    '     ROUTINE: GetTummyAdjustment
    '
    '     Description:	Calculates tummy adjustment.  This is the differnece between the waist
    '               and hip measurements divided by 2.
    '
    '     Parameters:	None.
    '
    '     Returns:	None.
    '
    '     Created: 08-15-02
    '
    '     Modification History:
    ' ********************************************************************************************
    Friend Sub GetTummyAdjustment()
        ' This compares waist with chest. Waist 40 and chest 36 give 2. A waist equal to or below
        ' the chest gives 0.
        If udtMeas.WaistCir > udtMeas.ChestCir Then
            udtDefault.TummyAdj = (udtMeas.WaistCir - udtMeas.ChestCir) / 2
            ' The default and the current setting are both overwritten, so any tummy adjustment
            ' the user entered is replaced.
            udtSetting.TummyAdj = udtDefault.TummyAdj
        Else
            udtDefault.TummyAdj = 0
            udtSetting.TummyAdj = udtDefault.TummyAdj
        End If
    End Sub

End Module
