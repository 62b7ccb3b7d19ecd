Imports DevExpress.XtraEditors

Partial Module modLoadControls


End Module
