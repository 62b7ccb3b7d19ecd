Partial Public Class frmCosting

    ''' <summary>
    ''' Direct labour: the sum of each labour step's count times its rate, each rounded to cents
    ''' as LoadCostFields shows them.
    ''' </summary>
    Friend Sub CalcLaborCost()
        With udtCosting
            .DLabor = Math.Round(.Patterns0 * .Patterns1, 2) + Math.Round(.Fitting0 * .Fitting1, 2) +
                      Math.Round(.Sample0 * .Sample1, 2) + Math.Round(.Fabric0 * .Fabric1, 2) +
                      Math.Round(.Layout0 * .Layout1, 2) + Math.Round(.Cutting0 * .Cutting1, 2) +
                      Math.Round(.Sewing0 * .Sewing1, 2) + Math.Round(.Finishing0 * .Finishing1, 2)
        End With
    End Sub

    ''' <summary>
    ''' Total manufacturing cost: materials plus direct labour, plus indirect labour (a percentage
    ''' of direct labour) and indirect costs (a percentage of materials plus direct labour).
    ''' </summary>
    Friend Sub CalcTotalMfgCost()
        With udtCosting
            .TotalMfgCost = Math.Round(.MaterialsCost + .DLabor + Math.Round(.DLabor * (.ILabor / 100), 2) +
                                       Math.Round((.MaterialsCost + .DLabor) * (.ICosts / 100), 2), 2)
        End With
    End Sub

End Class
