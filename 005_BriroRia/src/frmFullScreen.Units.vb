Partial Class frmFullScreen
    ' The measuring units of udtGlobal.iUnits as the measure command reads them (0 inches, 1 centimetres)
    Private Enum Units
        Si = 0
        Met = 1
    End Enum
End Class
