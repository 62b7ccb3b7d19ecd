' The 013 code reaches the option-button arrays of modGlobalControls (CheckEdit()) by .Item(n), as a
' control array: Item returns the button in slot n.
Module modControlArrayItem

    <System.Runtime.CompilerServices.Extension()>
    Friend Function Item(ByVal Btns As DevExpress.XtraEditors.CheckEdit(), ByVal Index As Integer) As DevExpress.XtraEditors.CheckEdit
        Return Btns(Index)
    End Function

End Module

' modVintagePurses names the arguments of the CAD calls Type (the handle: -1 = the defaults for new
' entities), LayerNum and Color: the same calls under those names.
Module modCADNamedCalls

    <System.Runtime.CompilerServices.Extension()>
    Friend Function SetLayer(ByVal CAD As CADEngine.NET.CADControl, ByVal Type As Long, ByVal LayerNum As Long) As Boolean
        Return CAD.SetLayer(Type, LayerNum)
    End Function

    <System.Runtime.CompilerServices.Extension()>
    Friend Function SetColor(ByVal CAD As CADEngine.NET.CADControl, ByVal Type As Long, ByVal Color As System.Drawing.Color) As Boolean
        Return CAD.SetColor(Type, Color)
    End Function

End Module
