#Region "Imports"

Imports DevExpress.XtraEditors

#End Region

Partial Module modLoadControls

End Module
