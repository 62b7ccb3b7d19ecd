Imports DevExpress.XtraEditors
Imports System.Reflection

Partial Module modLoadListBoxes

End Module
