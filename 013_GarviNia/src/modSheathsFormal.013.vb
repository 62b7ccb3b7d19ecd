' udtStyle front styles modSheathsFormal tests (Front.Dart ...): kept inside the module, because the
' rest of the 013 code names the layer constant FRONT.
Partial Module modSheathsFormal

    Private Enum Front
        Dart = 0
        Split = 1
        BackPleat = 2
    End Enum

End Module
