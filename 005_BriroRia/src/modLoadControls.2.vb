Imports DevExpress.XtraEditors

Partial Module modLoadControls

#Region "Blouse Controls"

#End Region

End Module
