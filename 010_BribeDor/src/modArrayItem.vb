' 010's code reads the option-button arrays of modGlobalControls as control arrays (Btns.Item(i)).
Module modArrayItem
    <System.Runtime.CompilerServices.Extension()>
    Friend Function Item(Of T)(ByVal arr As T(), ByVal index As Integer) As T
        Return arr(index)
    End Function
End Module
