Imports DevExpress.XtraEditors

Partial Module modLoadControls

#Region "Jacket Style"

#End Region

End Module
