' 004's SpaWrap (linked: 004_SolsaNix/src/modAccessories.for013.vb) keeps the last entity's handle in the
' module's EHandle, which 005's modAccessories (the one 013 compiles) does not declare.
Partial Module modAccessories
    Private EHandle As Long = -1
End Module
