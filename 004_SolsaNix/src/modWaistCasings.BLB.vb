' The one-argument Empire pieces the 005 routines copied into modWaistCasings (modWaistCasings.from005.vb)
' call: in 005 they are modPeplumStyles' (modPeplumStyles.from005.vb here), while 004's own
' modWaistCasings holds the versions that take the layer and colour.
Partial Module modWaistCasings
    Friend Sub EmpireFront(MovePt As modStructures.Point2d)
        modPeplumStyles.EmpireFront(MovePt)
    End Sub
    Friend Sub EmpireBack(MovePt As modStructures.Point2d)
        modPeplumStyles.EmpireBack(MovePt)
    End Sub
    Friend Sub EmpirePrincessFront(MovePt As modStructures.Point2d)
        modPeplumStyles.EmpirePrincessFront(MovePt)
    End Sub
    Friend Sub EmpirePrincessBack(MovePt As modStructures.Point2d)
        modPeplumStyles.EmpirePrincessBack(MovePt)
    End Sub
End Module
