Imports DevExpress.XtraEditors
Imports FocusedTextBox

Partial Module modLoadControls

#Region "Load Controls"

#End Region

End Module
