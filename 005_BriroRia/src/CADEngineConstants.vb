Namespace Global.CADEngine.NET
    ''' <summary>
    ''' Entity kinds by the names modShowAllPatterns compares GetObjectKind results with; the values
    ''' are the engine's own kinds (lorrira Entity.KIND_LINE, KIND_ARC, KIND_POLYLINE).
    ''' </summary>
    Friend NotInheritable Class Constants
        Friend Const ckLine As Integer = 1
        Friend Const ckArc As Integer = 8
        Friend Const ckPolyline As Integer = 19
    End Class
End Namespace
